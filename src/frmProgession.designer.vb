<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgession
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        ProgressBar = New System.Windows.Forms.ProgressBar()
        SuspendLayout()
        '
        ' ProgressBar
        '
        ProgressBar.Dock = System.Windows.Forms.DockStyle.Fill
        ProgressBar.Location = New System.Drawing.Point(0, 0)
        ProgressBar.Name = "ProgressBar"
        ProgressBar.Size = New System.Drawing.Size(450, 27)
        ProgressBar.TabIndex = 0
        '
        ' frmProgession
        '
        AutoScaleDimensions = New System.Drawing.SizeF(96.0F, 96.0F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        ClientSize = New System.Drawing.Size(450, 27)
        Controls.Add(ProgressBar)
        FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Name = "frmProgession"
        ShowInTaskbar = False
        StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Text = "Traitement en cours"
        TopMost = True
        ResumeLayout(False)

    End Sub

End Class
