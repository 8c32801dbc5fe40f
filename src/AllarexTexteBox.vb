''' <summary>
''' A text box whose TypeTextBox choice (text, number, positive number, integer, positive integer,
''' date or time) sets the alignment and how the content is reformatted. Reformatting happens when
''' the type is set, when focus is lost, and before TextSQL builds a value to put into an SQL
''' statement. The formatting itself is done by the helpers FormatNombre, FormatDuree, FormatDate,
''' FormatDateSQL and FormatNombreSQL.
''' </summary>
Public Class AllarexTexteBox

    Public Sub New()
        MyBase.New()
        'Cet appel est requis par le Concepteur Windows Form.
        InitializeComponent()

        'Ajoutez une initialisation quelconque après l'appel InitializeComponent()

    End Sub

    Enum eTypeTextBox
        Texte
        Nombre
        NombrePositif
        Entier
        EntierPositif
        Dates
        Heure
    End Enum

    ''' <summary>
    ''' Starts as Texte, the first member, so text is left unformatted until a type is chosen.
    ''' </summary>
    Private pTypeTextBox As eTypeTextBox
    ''' <summary>
    ''' Free value kept for callers. This class only stores and returns it.
    ''' </summary>
    Private pArgument As String

    Public Property TypeTextBox() As eTypeTextBox
        Get
            Return pTypeTextBox
        End Get
        Set(ByVal Value As eTypeTextBox)
            pTypeTextBox = Value
            ' Numeric types are right-aligned and date, time and text are left-aligned. The
            ' current text is then reformatted so it matches the new type right away.
            Select Case pTypeTextBox
                Case eTypeTextBox.Entier
                    Me.TextAlign = HorizontalAlignment.Right
                Case eTypeTextBox.EntierPositif
                    Me.TextAlign = HorizontalAlignment.Right
                Case eTypeTextBox.Nombre
                    Me.TextAlign = HorizontalAlignment.Right
                Case eTypeTextBox.NombrePositif
                    Me.TextAlign = HorizontalAlignment.Right
                Case eTypeTextBox.Heure
                    Me.TextAlign = HorizontalAlignment.Left
                Case eTypeTextBox.Dates
                    Me.TextAlign = HorizontalAlignment.Left
                Case eTypeTextBox.Texte
                    Me.TextAlign = HorizontalAlignment.Left
            End Select
            FormatteTextBox()
        End Set
    End Property

    Public Property Argument() As String
        Get
            Return pArgument
        End Get
        Set(ByVal Valeur As String)
            pArgument = Valeur
        End Set
    End Property

    ''' <summary>
    ''' Reformats first, so the conversion always works on the formatted display form. Text doubles
    ''' single quotes, so l'eau becomes l''eau. Integers lose the narrow no-break space, no-break
    ''' space and ordinary space used as group separators, so "1 234" becomes "1234".
    ''' </summary>
    Public Function TextSQL() As String
        Dim pText As String

        FormatteTextBox()
        Select Case pTypeTextBox
            Case eTypeTextBox.Texte
                pText = Replace(Text, "'", "''")
            Case eTypeTextBox.Entier
                pText = Replace(Replace(Replace(Text, ChrW(8239), ""), Chr(160), ""), " ", "")
            Case eTypeTextBox.EntierPositif
                pText = Replace(Replace(Replace(Text, ChrW(8239), ""), Chr(160), ""), " ", "")
            Case eTypeTextBox.Dates
                pText = FormatDateSQL(Text)
            Case eTypeTextBox.Heure
                pText = Text
            Case eTypeTextBox.Nombre
                pText = FormatNombreSQL(Text)
                Return pText
            Case eTypeTextBox.NombrePositif
                pText = FormatNombreSQL(Text)
            Case Else
                pText = Text
        End Select
        Return pText
    End Function

    ''' <summary>
    ''' Selecting everything on focus lets typing replace the whole value.
    ''' </summary>
    Private Sub AllarexTexteBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Me.SelectAll()
    End Sub
    Private Sub AllarexTexteBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        FormatteTextBox()
    End Sub
    ''' <summary>
    ''' The two Boolean arguments of FormatNombre differ by type: integer types pass True first and
    ''' number types False, while signed types pass True second and positive types False. Texte is
    ''' left as typed.
    ''' </summary>
    Private Sub FormatteTextBox()
        Select Case pTypeTextBox
            Case eTypeTextBox.Entier
                Text = FormatNombre(Text, True, True)
            Case eTypeTextBox.EntierPositif
                Text = FormatNombre(Text, True, False)
            Case eTypeTextBox.Nombre
                Text = FormatNombre(Text, False, True)
            Case eTypeTextBox.NombrePositif
                Text = FormatNombre(Text, False, False)
            Case eTypeTextBox.Heure
                Text = FormatDuree(Text)
            Case eTypeTextBox.Dates
                Text = FormatDate(Text)
            Case eTypeTextBox.Texte
        End Select
    End Sub

End Class
