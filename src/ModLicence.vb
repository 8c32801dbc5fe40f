Imports Microsoft.Win32
Imports System.Management
Imports System.Web
Imports System.Xml
Imports System.Net

''' <summary>
''' Keeps a per-machine licence state in the registry: trial dates, an encrypted serial, a count of
''' failed serial attempts, and expiry dates for internet, update and support rights. Every stored
''' value is encrypted with Cryptage, using keys derived from a machine identifier built from the C:
''' volume serial. Stored values therefore only decrypt on a machine that produces the same
''' identifier. The serial is itself a Cryptage-encrypted, backslash-separated list whose fields,
''' indexed by eSerialInfo, are each decrypted again by Cryptage02, except the two verification
''' fields. CheckRegistration01, 02 and 03 run the trial, machine-match and checksum tests and show
''' the evaluation or expired form, while the helpers return an "ERREUR" text with a random number
''' instead of throwing.
''' </summary>
Module ModLicence

    ''' <summary>
    ''' Cached machine identifier filled by GetPcId; it stays empty until the first call and is
    ''' reused after that unless Force is passed.
    ''' </summary>
    Private PC_ID As String

    ''' <summary>
    ''' Number of registry values copied or read, matching the nine eParametre members whose values
    ''' run from 0 to 8.
    ''' </summary>
    Private eParametre_Nb As Integer = 9

    Private Structure sParametreClef

        Dim Parametre As eParametre

        Dim Valeur As String

    End Structure

    ''' <summary>
    ''' Registry value names are these numbers converted with CStr, so "0" to "8"; renumbering a
    ''' member would point it at different stored data.
    ''' </summary>
    Enum eParametre

        PC_ID = 0

        Expiration = 1

        Client_Nom = 2

        Serial = 3

        Serial_Errone = 4

        Installation = 5

        Internet_Expire = 6

        MAJ_Expire = 7

        Assistance_Expire = 8

    End Enum

    ''' <summary>
    ''' Positions of fields in the decrypted serial after splitting on backslash; GetSerialInfo
    ''' indexes the split array directly with these values.
    ''' </summary>
    Enum eSerialInfo

        PC_ID = 0

        Expiration = 1

        Client_Nom = 2

        Backup = 3

        Verification01 = 4

        Verification02 = 5

        Internet_Expire = 6

        MAJ_Expire = 7

        Assistance_Expire = 8

    End Enum

    ''' <summary>
    ''' Shows the evaluation form modally; any error ends the message loop of the current thread
    ''' instead.
    ''' </summary>
    Private Sub ShowEval()

        On Error GoTo L0

        Dim f As New frmPartie01

        f.ShowDialog()

        f.Dispose()

        Exit Sub

L0:

        System.Windows.Forms.Application.ExitThread()

    End Sub

    ''' <summary>
    ''' With Block true, "999" is stored as the failed-serial count, which CheckRegistration01
    ''' rejects because it exceeds 50, so the block persists across launches.
    ''' </summary>
    Private Sub ShowExpired(Optional ByVal Block As Boolean = True)

        On Error GoTo L0

        If Block Then

            SetRegistryInfo(eParametre.Serial_Errone, "999")

        End If

        Dim f As New frmPartie02

        f.ShowDialog()

        f.Dispose()

        Exit Sub

L0:

        System.Windows.Forms.Application.ExitThread()

    End Sub

    ''' <summary>
    ''' Returns True only when a serial is stored, its Backup field decrypts to "1", and the
    ''' internet-rights expiry still lies in the future.
    ''' </summary>
    Public Function IsSerialInternet() As Boolean

        On Error GoTo L0

        Dim bReturn As Boolean = False

        If GetRegistryInfo(eParametre.Serial) <> "" Then

            If GetSerialInfo(eSerialInfo.Backup) = "1" Then

                Dim dExpire As Date

                ' Demo installs get a date in 2000, so the comparison below always yields False
                ' for them.
                If IsDemo() Then

                    dExpire = New Date(2000, 1, 1)

                Else

                    ' When the serial field can't be read, the helper's "ERR" prefix makes this
                    ' fall back to the tick count stored in the registry.
                    If GetSerialInfo(eSerialInfo.Internet_Expire).StartsWith("ERR") Then

                        ' Dates are stored as DateTime ticks, so the Long converts straight back
                        ' to a Date.
                        dExpire = New Date(CLng(GetRegistryInfo(eParametre.Internet_Expire)))

                    Else

                        dExpire = New Date(CLng(GetSerialInfo(eSerialInfo.Internet_Expire)))

                    End If

                End If

                If Now < dExpire Then

                    bReturn = True

                Else

                    bReturn = False

                End If

            End If

        End If

        Return bReturn

L0:

        Return False

    End Function

    ''' <summary>
    ''' Takes the first ten characters of the stored, decrypted serial; a shorter value raises and
    ''' the random "ERREUR" text is returned instead.
    ''' </summary>
    Public Function GetFtpPassword() As String

        On Error GoTo L0

        Return GetRegistryInfo(eParametre.Serial).Substring(0, 10)

L0:

        Return "ERREUR" & Int(150 * Rnd() + 1)

    End Function

    Public Function GetSerialInfo(ByVal Type_Info As eSerialInfo) As String

        Try

            Dim s As String = ""

            Dim v As String()

            ' Reseeds Rnd so the number appended to "ERREUR" in the catch varies between runs.
            Randomize()

            s = GetRegistryInfo(eParametre.Serial)

            Dim c As Cryptage = New Cryptage(GetCryptageInitKey() & "SERVICE")

            s = c.DecryptData(s, GetCryptageKey() & "SERVICE")

            v = s.Split("\"c)

            ' Type_Info indexes the split directly, so a serial with too few fields raises and
            ' falls into the catch.
            Dim sValeur As String = v(Type_Info)

            v = Nothing

            ' The two verification fields are only protected by the outer encryption and skip the
            ' second decryption.
            If Type_Info <> eSerialInfo.Verification01 And Type_Info <> eSerialInfo.Verification02 Then

                Dim c2 As New Cryptage02

                sValeur = c2.Decrypt(sValeur)

                c2 = Nothing

            End If

            c = Nothing

            Return sValeur

        Catch ex As Exception

            Return "ERREUR" & Int(150 * Rnd() + 1)

        End Try

    End Function

    Public Function GetRegistryInfo(ByVal Parametre As eParametre) As String

        Try

            Dim Valeur As String = ""

            Dim regKey As RegistryKey

            ' Opened read-only; if the key exists, all nine values are copied to the current-user
            ' key and the machine-wide key is deleted, so later calls take the Else branch.
            regKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\\Microsoft\\Common\\Licences\\", False)

            If Not IsNothing(regKey) Then

                Dim v(eParametre_Nb - 1) As String

                Dim Cpt As Integer

                For Cpt = 0 To eParametre_Nb - 1

                    ' Missing values come back as empty strings and are copied as such.
                    v(Cpt) = CStr(regKey.GetValue(CStr(Cpt), ""))

                Next

                regKey.Close()

                ' If this delete fails, the catch returns an "ERREUR" text and nothing is copied,
                ' so the migration is tried again on the next call.
                Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\\Microsoft\\Common\\Licences\\")

                regKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Allarex-Software\\PrileTor\\Licences")

                For Cpt = 0 To eParametre_Nb - 1

                    regKey.SetValue(CStr(Cpt), v(Cpt))

                Next

                regKey.Close()

                Valeur = v(Parametre)

            Else

                regKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Allarex-Software\\PrileTor\\Licences")

                Valeur = CStr(regKey.GetValue(CStr(Parametre), ""))

                regKey.Close()

            End If

            ' Every value, including an empty one, is decrypted with the REGISTRY-suffixed keys,
            ' the same suffix SetRegistryInfo uses when encrypting.
            Dim c As New Cryptage(GetCryptageInitKey() & "REGISTRY")

            Valeur = c.DecryptData(Valeur, GetCryptageKey() & "REGISTRY")

            c = Nothing

            Return Valeur

        Catch ex As Exception

            Return "ERREUR" & Int(150 * Rnd() + 1)

        End Try

    End Function

    ''' <summary>
    ''' Encrypts with the same REGISTRY-suffixed keys as GetRegistryInfo and writes under the
    ''' current-user key; any failure shows the expired form.
    ''' </summary>
    Friend Sub SetRegistryInfo(ByVal Parametre As eParametre, ByVal Valeur As String)

        Try

            Dim c As New Cryptage(GetCryptageInitKey() & "REGISTRY")

            Valeur = c.EncryptData(Valeur, GetCryptageKey() & "REGISTRY")

            Dim regKey As RegistryKey

            regKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Allarex-Software\\PrileTor\\Licences")

            regKey.SetValue(CStr(Parametre), Valeur)

            regKey.Close()

            c = Nothing

        Catch ex As Exception

            ShowExpired()

        End Try

    End Sub

    Public Function GetPcId(Optional ByVal Force As Boolean = False) As String

        If Force = False Then

            If PC_ID <> "" Then

                Return PC_ID

            End If

        End If

        Dim sPcID As String

        Try

            Dim disk As New ManagementObject("Win32_LogicalDisk.DeviceID=""C:""")

            ' The volume serial is followed by a digit string so the substrings below always have
            ' enough characters.
            sPcID = disk.Properties("VolumeSerialNumber").Value.ToString & "12345678901234567890"

        Catch ex As Exception

            ' Used when the WMI lookup of drive C: fails; every such machine gets the same
            ' identifier.
            sPcID = "4587965421472248452"

        End Try

        sPcID = sPcID.PadRight(8, "0"c)

        ' The two groups overlap, taking characters 0–3 and then 3–6, so the fourth character
        ' appears twice: volume serial "1A2B3C4D" gives "ALPF-1A2B-B3C4".
        sPcID = "ALPF" & "-" & sPcID.Substring(0, 4) & "-" & sPcID.Substring(3, 4)

        Dim i As Integer

        Dim iTotal As Integer = 0

        ' The checksum sums the character codes of the whole prefix, including "ALPF" and the
        ' dashes, then pads on the right to at least four digits: a sum of 812 becomes "8120".
        For i = 0 To sPcID.Length - 1

            iTotal = iTotal + Asc(sPcID.Substring(i, 1))

        Next

        sPcID &= "-" & CStr(iTotal).PadRight(4, "0"c)

        PC_ID = sPcID

        Return sPcID

    End Function

    ''' <summary>
    ''' Key material is the sum of the machine identifier's character codes XORed with 152; a sum of
    ''' 1000 gives "880", while GetCryptageKey's XOR with 15 gives "999".
    ''' </summary>
    Public Function GetCryptageInitKey() As String

        Try

            Dim sID As String

            Dim iTotal As Long

            sID = GetPcId()

            Dim i As Integer

            For i = 0 To sID.Length - 1

                iTotal = iTotal + Asc(sID.Substring(i, 1))

            Next

            iTotal = iTotal Xor 152

            sID = CStr(iTotal)

            Return sID

        Catch ex As Exception

            Return "ERREUR" & Int(150 * Rnd() + 1)

        End Try

    End Function

    Public Function GetCryptageKey() As String

        Try

            Dim sID As String

            Dim iTotal As Long

            sID = GetPcId()

            Dim i As Integer

            For i = 0 To sID.Length - 1

                iTotal = iTotal + Asc(sID.Substring(i, 1))

            Next

            iTotal = iTotal Xor 15

            sID = CStr(iTotal)

            Return sID

        Catch ex As Exception

            Return "ERREUR" & Int(150 * Rnd() + 1)

        End Try

    End Function

    ''' <summary>
    ''' Same decoding as the public overload, but for a serial passed in, so a candidate can be
    ''' checked before it is stored.
    ''' </summary>
    Private Function GetSerialInfo(ByVal Type_Info As eSerialInfo, ByVal Serial_Crypter As String) As String

        Try

            Dim c As New Cryptage(GetCryptageInitKey() & "SERVICE")

            Serial_Crypter = c.DecryptData(Serial_Crypter, GetCryptageKey() & "SERVICE")

            Dim v As String() = Serial_Crypter.Split("\"c)

            Dim sValeur As String = v(Type_Info)

            v = Nothing

            If Type_Info <> eSerialInfo.Verification01 And Type_Info <> eSerialInfo.Verification02 Then

                Dim c2 As New Cryptage02

                sValeur = c2.Decrypt(sValeur)

                c2 = Nothing

            End If

            c = Nothing

            Return sValeur

        Catch ex As Exception

            Return "ERREUR" & Int(150 * Rnd() + 1)

        End Try

    End Function

    ''' <summary>
    ''' Accepts a serial only if its PC_ID field equals this machine's identifier; on success it
    ''' stores the serial, resets the failure count to 5 and restamps the installation time.
    ''' </summary>
    Public Function ValiderSerial(ByVal Serial As String) As Boolean

        ValiderSerial = False

        If Serial = "" Then Exit Function

        If GetSerialInfo(eSerialInfo.PC_ID, Serial) = GetPcId() Then

            ValiderSerial = True

            SetRegistryInfo(eParametre.Serial, Serial)

            SetRegistryInfo(eParametre.Serial_Errone, "5")

            SetRegistryInfo(eParametre.Installation, CStr(Now.Ticks))

        Else

            ' On a mismatch the stored failure count rises by one; CheckRegistration01 blocks once
            ' it exceeds 50.
            SetRegistryInfo(eParametre.Serial_Errone, CStr(Val(CDbl(GetRegistryInfo(eParametre.Serial_Errone)) + 1)))

        End If

    End Function

    Function CheckRegistration01() As Boolean

        ' With Resume Next, a failing conversion or call skips only that line and execution
        ' continues.
        On Error Resume Next

        Dim Valeur As Boolean = False

        ' Both Installation and Expiration empty means a first run: a 30-day trial with 30-day
        ' internet and update rights and 90-day support is written, then the evaluation form is
        ' shown.
        If GetRegistryInfo(eParametre.Installation) = "" Then

            If GetRegistryInfo(eParametre.Expiration) = "" Then ' Pas de date installation et expiration

                SetRegistryInfo(eParametre.Client_Nom, "")

                SetRegistryInfo(eParametre.Expiration, CStr(DateAdd(DateInterval.Day, 30, Now).Ticks))

                SetRegistryInfo(eParametre.Installation, CStr(Now.Ticks))

                SetRegistryInfo(eParametre.PC_ID, GetPcId())

                SetRegistryInfo(eParametre.Serial, "")

                SetRegistryInfo(eParametre.Serial_Errone, "1")

                '----------------- Nouveautes 01

                SetRegistryInfo(eParametre.Internet_Expire, CStr(DateAdd(DateInterval.Day, 30, Now).Ticks))

                SetRegistryInfo(eParametre.MAJ_Expire, CStr(DateAdd(DateInterval.Day, 30, Now).Ticks))

                SetRegistryInfo(eParametre.Assistance_Expire, CStr(DateAdd(DateInterval.Day, 90, Now).Ticks))

                '----------------- Fin Nouveautes 01

                ShowEval()

                Return True

            End If

        End If

        ' Counts outside 1 to 50 block; this covers the "999" written by ShowExpired and an
        ' "ERREUR" text, which Val turns into 0.
        Dim iSerialErrones As Integer = CInt(Val(GetRegistryInfo(eParametre.Serial_Errone)))

        If iSerialErrones > 50 Or iSerialErrones < 1 Then

            ShowExpired()

            Return False

        End If

        ' An installation stamp later than now means the clock was set back; the stamp is
        ' rewritten to now on each pass, so it tracks the last launch.
        Dim lInstallation As Long = CLng(GetRegistryInfo(eParametre.Installation))

        If New Date(lInstallation) > Now Then

            ShowExpired()

            Return False

        End If

        SetRegistryInfo(eParametre.Installation, CStr(Now.Ticks))

        Dim lExpiration As Long = CLng(GetRegistryInfo(eParametre.Expiration))

        Dim sSerial As String = GetRegistryInfo(eParametre.Serial)

        If lExpiration <= 0 Then

            ShowExpired()

            Return False

        End If

        ' An expired trial blocks only when no serial is stored.
        If Now.Ticks > lExpiration And sSerial = "" Then

            ShowExpired()

            Return False

        End If

        ' A serial for another machine shows the evaluation form but still returns True.
        Dim sPc_Id As String = GetSerialInfo(eSerialInfo.PC_ID, sSerial)

        If sPc_Id = GetPcId() Then

            ' The serial's own expiry, in ticks, must lie in the future.
            If CDbl(GetSerialInfo(eSerialInfo.Expiration, sSerial)) < Now.Ticks Then

                ShowExpired()

                Return False

            Else

                Return True

            End If

        Else

            ShowEval()

            Return True

        End If

        ShowExpired()

        Return Valeur

    End Function

    ''' <summary>
    ''' Repeats the expiry tests without the first-run or clock checks; a serial that matches this
    ''' machine is rejected when its Verification01 number is even.
    ''' </summary>
    Function CheckRegistration02() As Boolean

        Dim Valeur As Boolean = True

        Dim lExpiration As Long = CLng(GetRegistryInfo(eParametre.Expiration))

        Dim sSerial As String = GetRegistryInfo(eParametre.Serial)

        If lExpiration <= 0 Then

            ShowExpired()

            Return False

        End If

        If Now.Ticks > lExpiration And sSerial = "" Then

            ShowExpired()

            Return False

        End If

        Dim sPc_Id As String = GetSerialInfo(eSerialInfo.PC_ID, sSerial)

        If sPc_Id = GetPcId() Then

            If CLng(GetSerialInfo(eSerialInfo.Verification01, sSerial)) Mod 2 = 0 Then

                ShowExpired()

                Return False

            End If

        End If

        Return Valeur

    End Function

    ''' <summary>
    ''' Ends the program when the build date is later than the update-rights expiry; demo installs
    ''' compare against the current time.
    ''' </summary>
    Sub Check_CanUpdate()

        Dim dExpire As Date = Now

        If IsDemo() Then

            dExpire = Now

        Else

            If GetSerialInfo(eSerialInfo.MAJ_Expire).StartsWith("ERR") Then

                dExpire = New Date(CLng(GetRegistryInfo(eParametre.MAJ_Expire)))

            Else

                dExpire = New Date(CLng(GetSerialInfo(eSerialInfo.MAJ_Expire)))

            End If

        End If

        If Application_Version_Date > dExpire Then

            MsgBox("Votre licence ne permet plus les mises à jour ! Veuillez utiliser une version moins récente.")

            System.Windows.Forms.Application.ExitThread()

            End

        End If

    End Sub

    ''' <summary>
    ''' Returns False whenever the stored serial is non-empty, and True when it is empty or the read
    ''' throws.
    ''' </summary>
    Function IsDemo() As Boolean

        Dim bReturn As Boolean = True

        Try

            If GetRegistryInfo(eParametre.Serial) = "" Then

                If Not GetRegistryInfo(eParametre.Serial).StartsWith("ERRE") Then

                    bReturn = True

                End If

            Else

                bReturn = False

            End If

        Catch ex As Exception

            Return True

        End Try

        Return bReturn

    End Function

    ''' <summary>
    ''' The checksum is 1024 plus the character codes of the serial's PC_ID and Client_Nom fields
    ''' and must equal Verification02: id "AB" and client "C" give 1024+65+66+67=1222. Installs
    ''' without a serial pass.
    ''' </summary>
    Function CheckRegistration03() As Boolean

        Dim Valeur As Boolean = False

        Dim sSerial As String = GetRegistryInfo(eParametre.Serial)

        Dim iTotal As Long = 1024

        Dim i As Integer

        If sSerial <> "" Then

            Dim sClient As String = GetSerialInfo(eSerialInfo.Client_Nom, sSerial)

            Dim sPc_Id As String = GetSerialInfo(eSerialInfo.PC_ID, sSerial)

            For i = 0 To sPc_Id.Length - 1

                iTotal = iTotal + Asc(sPc_Id.Substring(i, 1))

            Next

            For i = 0 To sClient.Length - 1

                iTotal = iTotal + Asc(sClient.Substring(i, 1))

            Next

            ' Verification02 is read through the public overload, which decrypts the same stored
            ' serial that sSerial holds.
            If iTotal = CDbl(GetSerialInfo(eSerialInfo.Verification02)) Then

                Return True

            Else

                ShowExpired()

                Return False

            End If

        Else

            Valeur = True

        End If

        Return Valeur

    End Function

    ''' <summary>
    ''' Asks a web service whether the address made an online purchase and expects XML whose first
    ''' node's first child holds a "resultat" element equal to "1".
    ''' </summary>
    Function IsSerial_Ecommerce(ByVal Client_Mail As String) As Boolean

        If Not IsMail(Client_Mail) Then Return False

        Dim bResult As Boolean = False

        Dim wcMAJ As New WebClient

        Dim sURL As String = "http://www.editeur.example/download/Get_Priletor_Licence_Ecommerce.aspx?client_mail=" & HttpUtility.UrlEncode(Client_Mail)

        Dim sReponse As String

        Try

            ' Any network, parsing or missing-element error is swallowed and leaves the result
            ' False.
            sReponse = wcMAJ.DownloadString(sURL)

            If sReponse <> "" Then

                Dim xDoc As New XmlDocument

                xDoc.LoadXml(sReponse)

                Dim exervice01 As XmlElement = CType(xDoc.FirstChild.FirstChild, XmlElement)

                If exervice01.GetElementsByTagName("resultat").Item(0).InnerText = "1" Then

                    bResult = True

                End If

                xDoc = Nothing

            End If

        Catch ex As Exception

        End Try

        wcMAJ = Nothing

        Return bResult

    End Function

End Module
