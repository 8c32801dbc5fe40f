' Sends HTML e-mail over SMTP and checks address text before use. The short Mail_Envoyer overload
' reads the sender's name and address from configuration and passes them to the full overload. The
' full overload checks both addresses and reads the SMTP settings through clsCryptage_String. It
' then applies the caller's placeholder replacements, removes newline escapes and header-like
' words, and runs EncodeHTML over the result. Only then does it set the body, attach the file and
' send. EncodeHTML only turns accented and symbol characters into named entities and leaves markup
' in the body untouched.
Imports System.Net.Mail

Public Module ModMail
    Public Structure Mail_Adresse
        Public Adresse As String
        Public Nom As String
    End Structure

    ''' <summary>
    ''' An ID/Libelle pair is a search text and its replacement text; Mail_Envoyer replaces every
    ''' occurrence of ID in the message with Libelle.
    ''' </summary>
    Public Structure Item
        Public ID As String
        Public Libelle As String
    End Structure

    ''' <summary>
    ''' Text with no "@" or no "." returns False before MailAddress parses it. A parse error jumps
    ''' to L0 and also returns False, so this function never throws.
    ''' </summary>
    Public Function IsMail(ByVal Mail As String) As Boolean
        On Error GoTo L0
        If Mail = "" Then Return False
        If InStr(Mail, "@") = 0 Then Return False
        If InStr(Mail, ".") = 0 Then Return False

        Dim A As New MailAddress(Mail)
        Return True

L0:
        Return False
    End Function

    ''' <summary>
    ''' The sender comes from configuration, the company name from SOC_RAISONSOCIALE and the address
    ''' from SOC_MAIL, so callers supply only the recipient.
    ''' </summary>
    Public Sub Mail_Envoyer(ByVal A_Nom As String, ByVal A_Mail As String, ByVal Objet As String, ByVal Message As String, Optional ByVal Remplacements() As Item = Nothing, Optional ByVal FichiersJoints As String = "")
        Dim DE As Mail_Adresse
        DE.Nom = GetConfigValeur("SOC_RAISONSOCIALE")
        DE.Adresse = GetConfigValeur("SOC_MAIL")

        Dim A As Mail_Adresse
        A.Adresse = A_Mail
        A.Nom = A_Nom
        Mail_Envoyer(DE, A, Objet, Message, Remplacements, FichiersJoints)
    End Sub

    ''' <summary>
    ''' This overload returns without sending and without any message when either address lacks "@"
    ''' or ".", or when the decrypted SMTP host is empty. Those checks are loose: an address that
    ''' passes them but that MailAddress rejects throws to the caller, because only Send is inside
    ''' the Try.
    ''' </summary>
    Public Sub Mail_Envoyer(ByVal De As Mail_Adresse, ByVal A As Mail_Adresse, ByVal Objet As String, ByVal Message As String, Optional ByVal Remplacements() As Item = Nothing, Optional ByVal FichiersJoints As String = "")

        If InStr(De.Adresse, "@") = 0 Then Exit Sub
        If InStr(De.Adresse, ".") = 0 Then Exit Sub
        If InStr(A.Adresse, "@") = 0 Then Exit Sub
        If InStr(A.Adresse, ".") = 0 Then Exit Sub

        Dim mail As New System.Net.Mail.MailMessage()
        Dim I As Integer
        Dim SmtpServer As New System.Net.Mail.SmtpClient()

        Dim crypt As New clsCryptage_String

        ' Each stored SMTP value is decrypted before use; an empty host means no server is
        ' configured, so nothing is sent. Only Host and, when enabled, Credentials are set here.
        If crypt.DecryptData(GetConfigValeur("CONF_SMTP_SERVEUR")) = "" Then Exit Sub

        SmtpServer.Host = crypt.DecryptData(GetConfigValeur("CONF_SMTP_SERVEUR"))
        ' Credentials are attached only when CONF_SMTP_AUTH is exactly "1"; any other value sends
        ' without authentication.
        If GetConfigValeur("CONF_SMTP_AUTH") = "1" Then SmtpServer.Credentials = New Net.NetworkCredential(crypt.DecryptData(GetConfigValeur("CONF_SMTP_AUTH_USER")), crypt.DecryptData(GetConfigValeur("CONF_SMTP_AUTH_PASSWORD")))
        crypt = Nothing

        mail.From = New MailAddress(De.Adresse, De.Nom)
        mail.To.Add(New MailAddress(A.Adresse, A.Nom))
        mail.Subject = Objet
        mail.IsBodyHtml = True

        ' Each ReDim Preserve builds a new array and assigns it to the ByVal parameter, so the
        ' caller's array keeps its own length. With Nothing, the array grows from 1 to 8 entries,
        ' all built in. With n caller entries, it ends with n+8, and the caller's entries stay
        ' first.
        If Remplacements Is Nothing Then
            ReDim Remplacements(0)
        Else
            ReDim Preserve Remplacements(Remplacements.Length)
        End If
        ' A Libelle of "" deletes the ID text. Replace compares case-sensitively by default, which
        ' is why both the lower-case and upper-case escapes are listed.
        Remplacements(Remplacements.Length - 1).ID = "%0a"
        Remplacements(Remplacements.Length - 1).Libelle = ""

        ReDim Preserve Remplacements(Remplacements.Length)
        Remplacements(Remplacements.Length - 1).ID = "%0A"
        Remplacements(Remplacements.Length - 1).Libelle = ""

        ReDim Preserve Remplacements(Remplacements.Length)
        Remplacements(Remplacements.Length - 1).ID = "%0d"
        Remplacements(Remplacements.Length - 1).Libelle = ""

        ReDim Preserve Remplacements(Remplacements.Length)
        Remplacements(Remplacements.Length - 1).ID = "%0D"
        Remplacements(Remplacements.Length - 1).Libelle = ""

        ReDim Preserve Remplacements(Remplacements.Length)
        Remplacements(Remplacements.Length - 1).ID = "Content- Type:"
        Remplacements(Remplacements.Length - 1).Libelle = ""

        ReDim Preserve Remplacements(Remplacements.Length)
        Remplacements(Remplacements.Length - 1).ID = "to:"
        Remplacements(Remplacements.Length - 1).Libelle = ""

        ReDim Preserve Remplacements(Remplacements.Length)
        Remplacements(Remplacements.Length - 1).ID = "cc:"
        Remplacements(Remplacements.Length - 1).Libelle = ""

        ReDim Preserve Remplacements(Remplacements.Length)
        Remplacements(Remplacements.Length - 1).ID = "bcc:"
        Remplacements(Remplacements.Length - 1).Libelle = ""

        ' The loop runs in index order, so the caller's substitutions come first. Any "%0A", "to:"
        ' or similar text brought in by their Libelle values is then removed by the entries that
        ' follow.
        For I = 0 To Remplacements.Length - 1
            Message = Replace(Message, Remplacements(I).ID, Remplacements(I).Libelle, 1)
        Next

        ' Encoding runs after substitution, so replacement values are encoded too. The generated
        ' body is HTML (IsBodyHtml is True).
        Message = EncodeHTML(Message)

        mail.Body = Message
        ' FichiersJoints is a single path, not a list. The default "" names no existing file, so
        ' no attachment is added.
        If IO.File.Exists(FichiersJoints) Then
            Application.DoEvents()
            Dim Att_1 As New System.Net.Mail.Attachment(FichiersJoints)
            mail.Attachments.Add(Att_1)
        End If

        ' A send failure is shown to the user and is not rethrown, so callers cannot tell whether
        ' the mail left.
        Try
            SmtpServer.Send(mail)
        Catch ex As Exception
            MsgBox("Envoi du mail impossible : " & ex.Message, MsgBoxStyle.Exclamation)
        End Try

        ' Disposing the MailMessage also disposes its attachments, which releases the attached
        ' file.
        mail.Dispose()
        mail = Nothing
        SmtpServer.Dispose()
        SmtpServer = Nothing
    End Sub

    ''' <summary>
    ''' Each character maps to a named entity, which contains only ASCII letters, "&amp;" and ";".
    ''' Later steps therefore never alter text made by earlier ones, and the order of the lines does
    ''' not matter. Characters outside the list, including "&lt;", "&gt;" and "&amp;", pass through
    ''' unchanged.
    ''' </summary>
    Public Function EncodeHTML(ByVal Texte As String) As String
        Dim Resultat As String
        Resultat = Texte
        Resultat = Replace(Resultat, "€", "&euro;")
        Resultat = Replace(Resultat, "œ", "&oelig;")
        Resultat = Replace(Resultat, "Ÿ", "&Yuml;")
        Resultat = Replace(Resultat, "¡", "&iexcl;")
        Resultat = Replace(Resultat, "¢", "&cent;")
        Resultat = Replace(Resultat, "£", "&pound;")
        Resultat = Replace(Resultat, "¤", "&curren;")
        Resultat = Replace(Resultat, "¥", "&yen")
        Resultat = Replace(Resultat, "¦", "&brvbar;")
        Resultat = Replace(Resultat, "§", "&sect;")
        Resultat = Replace(Resultat, "¨", "&uml;")
        ' Each "©" becomes the entity followed by three non-breaking spaces. ChrW(160) is not in
        ' this list, so those spaces survive the rest of the encoding.
        Resultat = Replace(Resultat, "©", "&copy;" & ChrW(160) & ChrW(160) & ChrW(160))
        Resultat = Replace(Resultat, "ª", "&ordf;")
        Resultat = Replace(Resultat, "«", "&laquo;")
        Resultat = Replace(Resultat, "¬", "&not;")
        Resultat = Replace(Resultat, ChrW(173), "&shy;")
        Resultat = Replace(Resultat, "®", "&reg;")
        Resultat = Replace(Resultat, "¯", "&macr;")
        Resultat = Replace(Resultat, "°", "&deg;")
        Resultat = Replace(Resultat, "±", "&plusmn;")
        Resultat = Replace(Resultat, "²", "&sup2;")
        Resultat = Replace(Resultat, "³", "&sup3;")
        Resultat = Replace(Resultat, "´", "&acute;")
        Resultat = Replace(Resultat, "µ", "&micro;")
        Resultat = Replace(Resultat, "¶", "&para;")
        Resultat = Replace(Resultat, "·", "&middot;")
        Resultat = Replace(Resultat, "¸", "&cedil;")
        Resultat = Replace(Resultat, "¹", "&sup1;")
        Resultat = Replace(Resultat, "º", "&ordm;")
        Resultat = Replace(Resultat, "»", "&raquo;")
        Resultat = Replace(Resultat, "¼", "&frac14;")
        Resultat = Replace(Resultat, "½", "&frac12;")
        Resultat = Replace(Resultat, "¾", "&frac34;")
        Resultat = Replace(Resultat, "¿", "&iquest;")
        Resultat = Replace(Resultat, "À", "&Agrave;")
        Resultat = Replace(Resultat, "Á", "&Aacute;")
        Resultat = Replace(Resultat, "Â", "&Acirc;")
        Resultat = Replace(Resultat, "Ã", "&Atilde;")
        Resultat = Replace(Resultat, "Ä", "&Auml;")
        Resultat = Replace(Resultat, "Å", "&Aring;")
        Resultat = Replace(Resultat, "Æ", "&AElig;")
        Resultat = Replace(Resultat, "Ç", "&Ccedil;")
        Resultat = Replace(Resultat, "È", "&Egrave;")
        Resultat = Replace(Resultat, "É", "&Eacute;")
        Resultat = Replace(Resultat, "Ê", "&Ecirc;")
        Resultat = Replace(Resultat, "Ë", "&Euml;")
        Resultat = Replace(Resultat, "Ì", "&Igrave;")
        Resultat = Replace(Resultat, "Í", "&Iacute;")
        Resultat = Replace(Resultat, "Î", "&Icirc;")
        Resultat = Replace(Resultat, "Ï", "&Iuml;")
        Resultat = Replace(Resultat, "Ð", "&ETH;")
        Resultat = Replace(Resultat, "Ñ", "&Ntilde;")
        Resultat = Replace(Resultat, "Ò", "&Ograve;")
        Resultat = Replace(Resultat, "Ó", "&Oacute;")
        Resultat = Replace(Resultat, "Ô", "&Ocirc;")
        Resultat = Replace(Resultat, "Õ", "&Otilde;")
        Resultat = Replace(Resultat, "Ö", "&Ouml;")
        Resultat = Replace(Resultat, "×", "&times;")
        Resultat = Replace(Resultat, "Ø", "&Oslash;")
        Resultat = Replace(Resultat, "Ù", "&Ugrave;")
        Resultat = Replace(Resultat, "Ú", "&Uacute;")
        Resultat = Replace(Resultat, "Û", "&Ucirc;")
        Resultat = Replace(Resultat, "Ü", "&Uuml;")
        Resultat = Replace(Resultat, "Ý", "&Yacute;")
        Resultat = Replace(Resultat, "Þ", "&THORN;")
        Resultat = Replace(Resultat, "ß", "&szlig;")
        Resultat = Replace(Resultat, "à", "&agrave;")
        Resultat = Replace(Resultat, "á", "&aacute;")
        Resultat = Replace(Resultat, "â", "&acirc;")
        Resultat = Replace(Resultat, "ã", "&atilde;")
        Resultat = Replace(Resultat, "ä", "&auml;")
        Resultat = Replace(Resultat, "å", "&aring;")
        Resultat = Replace(Resultat, "æ", "&aelig;")
        Resultat = Replace(Resultat, "ç", "&ccedil;")
        Resultat = Replace(Resultat, "è", "&egrave;")
        Resultat = Replace(Resultat, "é", "&eacute;")
        Resultat = Replace(Resultat, "ê", "&ecirc;")
        Resultat = Replace(Resultat, "ë", "&euml;")
        Resultat = Replace(Resultat, "ì", "&igrave;")
        Resultat = Replace(Resultat, "í", "&iacute;")
        Resultat = Replace(Resultat, "î", "&icirc;")
        Resultat = Replace(Resultat, "ï", "&iuml;")
        Resultat = Replace(Resultat, "ð", "&eth;")
        Resultat = Replace(Resultat, "ñ", "&ntilde;")
        Resultat = Replace(Resultat, "ò", "&ograve;")
        Resultat = Replace(Resultat, "ó", "&oacute;")
        Resultat = Replace(Resultat, "ô", "&ocirc;")
        Resultat = Replace(Resultat, "õ", "&otilde;")
        Resultat = Replace(Resultat, "ö", "&ouml;")
        Resultat = Replace(Resultat, "÷", "&divide;")
        Resultat = Replace(Resultat, "ø", "&oslash;")
        Resultat = Replace(Resultat, "ù", "&ugrave;")
        Resultat = Replace(Resultat, "ú", "&uacute;")
        Resultat = Replace(Resultat, "û", "&ucirc;")
        Resultat = Replace(Resultat, "ü", "&uuml;")
        Resultat = Replace(Resultat, "ý", "&yacute;")
        Resultat = Replace(Resultat, "þ", "&thorn;")
        Resultat = Replace(Resultat, "ÿ", "&yuml;")

        Return Resultat
    End Function

End Module
