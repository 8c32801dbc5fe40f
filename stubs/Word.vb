' Stands in for Microsoft Word driven over COM (Microsoft.Office.Interop.Word), as the merge code
' of clsDevis and clsFact uses it: a template is opened, its markers are replaced, then it is
' printed, shown or saved. There is no Word here: a document is the template file read as text
' (plain text, or an RTF/.doc file read as text), Find/Replace works on that text, SaveAs writes
' it, PrintOut prints it through a PrintDocument and showing Word shows it in a window. A text
' file has no text boxes, so a document's Shapes is empty.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing

Namespace Microsoft.Office.Interop.Word

    Public Enum WdReplace
        wdReplaceNone = 0
        wdReplaceAll = 2
    End Enum

    Public Class Application
        Private ReadOnly mDocuments As New Documents()
        Private mVisible As Boolean

        Public ReadOnly Property Documents As Documents
            Get
                Return mDocuments
            End Get
        End Property

        ''' <summary>Showing Word shows each open document in a window of its own.</summary>
        Public Property Visible As Boolean
            Get
                Return mVisible
            End Get
            Set(value As Boolean)
                mVisible = value
                If value Then
                    For Each Doc As Document In mDocuments.Ouverts
                        Doc.Afficher()
                    Next
                End If
            End Set
        End Property

        ''' <summary>Closes every document still open, saving each over its file when SaveChanges is True.</summary>
        Public Sub Quit(Optional SaveChanges As Object = False)
            For Each Doc As Document In mDocuments.Ouverts.ToArray()
                Doc.Close(SaveChanges)
            Next
        End Sub
    End Class

    Public Class Documents
        Friend ReadOnly Ouverts As New List(Of Document)

        Public Function Open(FileName As Object) As Document
            Dim Doc As New Document()
            Doc.Charger(CStr(FileName), Me)
            Ouverts.Add(Doc)
            Return Doc
        End Function
    End Class

    ''' <summary>The text a range works on: a document's body or a text box's text.</summary>
    Friend Class Contenu
        Public Valeur As String = ""
    End Class

    Public Class Document
        Private mContenu As New Contenu()
        Private mChemin As String = ""
        Private mEncodage As Encoding = New UTF8Encoding(False)
        Private mDocuments As Documents

        Public ReadOnly Property Shapes As New List(Of Shape)

        Public ReadOnly Property Content As Range
            Get
                Return New Range(mContenu, 0, mContenu.Valeur.Length)
            End Get
        End Property

        Friend Sub Charger(Chemin As String, Docs As Documents)
            ' A byte order mark gives the encoding; without one the file is read as UTF-8, and it
            ' is written back in the encoding it was read in.
            Using Lecteur As New StreamReader(Chemin, New UTF8Encoding(False), True)
                mContenu.Valeur = Lecteur.ReadToEnd()
                mEncodage = Lecteur.CurrentEncoding
            End Using
            mChemin = Chemin
            mDocuments = Docs
        End Sub

        Public Sub SaveAs(FileName As Object)
            File.WriteAllText(CStr(FileName), mContenu.Valeur, mEncodage)
            mChemin = CStr(FileName)
        End Sub

        ''' <summary>Prints the text on the default printer; with no printer nothing happens.</summary>
        Public Sub PrintOut()
            If PrinterSettings.InstalledPrinters.Count = 0 Then Exit Sub
            Dim Lignes() As String = mContenu.Valeur.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr).Split(CChar(vbCr))
            Dim iLigne As Integer = 0
            Using Police As New Font("Courier New", 10), Impression As New PrintDocument()
                Impression.DocumentName = Path.GetFileName(mChemin)
                AddHandler Impression.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim Y As Single = e.MarginBounds.Top
                        Do While iLigne < Lignes.Length
                            Dim Hauteur As Single = Math.Max(Police.GetHeight(e.Graphics), e.Graphics.MeasureString(Lignes(iLigne), Police, e.MarginBounds.Width).Height)
                            If Y + Hauteur > e.MarginBounds.Bottom AndAlso Y > e.MarginBounds.Top Then
                                e.HasMorePages = True
                                Exit Sub
                            End If
                            e.Graphics.DrawString(Lignes(iLigne), Police, Brushes.Black, New RectangleF(e.MarginBounds.Left, Y, e.MarginBounds.Width, Hauteur))
                            Y += Hauteur
                            iLigne += 1
                        Loop
                    End Sub
                Impression.Print()
            End Using
        End Sub

        ''' <summary>Closes the document, saving it over its file first when SaveChanges is True.</summary>
        Public Sub Close(SaveChanges As Object)
            If CBool(SaveChanges) Then SaveAs(mChemin)
            If mDocuments IsNot Nothing Then mDocuments.Ouverts.Remove(Me)
            mDocuments = Nothing
            mContenu = New Contenu()
        End Sub

        Friend Sub Afficher()
            Dim Fenetre As New Form()
            Fenetre.Text = Path.GetFileName(mChemin) & " - Word"
            Fenetre.Size = New Size(800, 600)
            Dim Zone As New TextBox()
            Zone.Multiline = True
            Zone.ReadOnly = True
            Zone.ScrollBars = ScrollBars.Both
            Zone.WordWrap = False
            Zone.Dock = DockStyle.Fill
            Zone.Text = mContenu.Valeur.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr).Replace(vbCr, vbCrLf)
            Fenetre.Controls.Add(Zone)
            Fenetre.Show()
            Zone.Select(0, 0)
        End Sub
    End Class

    Public Class Shape
        Public ReadOnly Property TextFrame As New TextFrame()
    End Class

    Public Class TextFrame
        Private ReadOnly mContenu As New Contenu()

        Public ReadOnly Property HasText As Boolean
            Get
                Return mContenu.Valeur <> ""
            End Get
        End Property

        Public ReadOnly Property TextRange As Range
            Get
                Return New Range(mContenu, 0, mContenu.Valeur.Length)
            End Get
        End Property
    End Class

    ''' <summary>A span [Debut, Fin) of a text; a successful Find narrows it to the match.</summary>
    Public Class Range
        Friend ReadOnly Contenu As Contenu
        Friend Debut As Integer
        Friend Fin As Integer
        Private ReadOnly mFind As Find

        Friend Sub New(Texte As Contenu, Debut As Integer, Fin As Integer)
            Contenu = Texte
            Me.Debut = Debut
            Me.Fin = Fin
            mFind = New Find(Me)
        End Sub

        Public ReadOnly Property Find As Find
            Get
                Return mFind
            End Get
        End Property

        Public Property Text As String
            Get
                Return Contenu.Valeur.Substring(Debut, Fin - Debut)
            End Get
            Set(value As String)
                Contenu.Valeur = Contenu.Valeur.Substring(0, Debut) & value & Contenu.Valeur.Substring(Fin)
                Fin = Debut + value.Length
            End Set
        End Property
    End Class

    Public Class Find
        Private ReadOnly mRange As Range

        Public Property Text As String = ""
        Public ReadOnly Property Found As Boolean

        Friend Sub New(Plage As Range)
            mRange = Plage
        End Sub

        ''' <summary>
        ''' Looks for FindText (or Text when it is left out) in the range. With wdReplaceAll every
        ''' match in the range is replaced by ReplaceWith; otherwise the range narrows to the first
        ''' match (the last one when Forward is False). Returns whether anything was found. The
        ''' other options are taken as the callers pass them, off.
        ''' </summary>
        Public Function Execute(Optional FindText As String = Nothing, Optional MatchCase As Boolean = False,
                                Optional MatchWholeWord As Object = Nothing, Optional MatchWildcards As Object = Nothing,
                                Optional MatchSoundsLike As Object = Nothing, Optional MatchAllWordForms As Object = Nothing,
                                Optional Forward As Boolean = True, Optional Wrap As Object = Nothing,
                                Optional Format As Object = Nothing, Optional ReplaceWith As String = "",
                                Optional Replace As WdReplace = WdReplace.wdReplaceNone) As Boolean
            Dim Cherche As String = If(FindText, Text)
            Dim Comparaison As StringComparison = If(MatchCase, StringComparison.Ordinal, StringComparison.OrdinalIgnoreCase)
            Dim Valeur As String = mRange.Contenu.Valeur
            Dim Zone As String = Valeur.Substring(mRange.Debut, mRange.Fin - mRange.Debut)
            _Found = False

            If Replace = WdReplace.wdReplaceAll Then
                Dim Resultat As New StringBuilder()
                Dim Position As Integer = 0
                Dim Trouve As Integer = Zone.IndexOf(Cherche, Comparaison)
                Do While Trouve >= 0
                    Resultat.Append(Zone, Position, Trouve - Position).Append(ReplaceWith)
                    Position = Trouve + Cherche.Length
                    _Found = True
                    Trouve = Zone.IndexOf(Cherche, Position, Comparaison)
                Loop
                Resultat.Append(Zone, Position, Zone.Length - Position)
                mRange.Contenu.Valeur = Valeur.Substring(0, mRange.Debut) & Resultat.ToString() & Valeur.Substring(mRange.Fin)
                mRange.Fin = mRange.Debut + Resultat.Length
            Else
                Dim Trouve As Integer = If(Forward, Zone.IndexOf(Cherche, Comparaison), Zone.LastIndexOf(Cherche, Comparaison))
                If Trouve >= 0 Then
                    _Found = True
                    mRange.Debut += Trouve
                    mRange.Fin = mRange.Debut + Cherche.Length
                End If
            End If
            Return _Found
        End Function
    End Class

End Namespace
