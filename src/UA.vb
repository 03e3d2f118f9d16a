' Decides whether anonymous usage reporting is allowed for this user and supplies the identifiers
' a measurement object uses. GAnalyticsCheck sets the shared BoolOptIn flag from the DNS domain,
' network availability, and an opt-in value and timestamp kept under a current-user registry key.
' When no answer is stored or an old refusal has aged, it shows frmGA through PromptAllowTracking.
' The dialog reports back only through the shared tempValue field. getUserHash builds a per-user
' identifier with HMAC-SHA1, using MSXML typed nodes for the Base64 steps.
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Module UA

    Public BoolOptIn As Boolean
    Public Const HKEY_CURRENT_USER As Long = &H80000001
    ''' <summary>
    ''' The answer channel between frmGA and PromptAllowTracking: "6" means Yes, and every other
    ''' outcome ends as "7".
    ''' </summary>
    Public tempValue As String


    ''' <summary>
    ''' Creates a measurement object, posts one app view named by page, and returns the object.
    ''' </summary>
    Public Function registerUA(page As String) As cUAMeasure
        Dim uas As New cUAMeasure
        With uas
            .postAppView(page)
            If .browser.isOk = False Then
            End If
        End With
        Return uas
    End Function

    Public Function getUACode() As String
        Return "UA-00000000-0"
    End Function

    Function getVersion() As String
        Return "CreateNewProject." + String.Format("v{0}", My.Application.Info.Version.ToString)
    End Function

    Function getUserHash() As String
        ' Hashes the computer name joined to the user name, so the names themselves never appear
        ' in the result.
        Return encryptSha1(getSalt, Environ("computername") + Environ("username"))
    End Function

    Function getSalt() As String
        Return "YOUR_HMAC_SALT_KEY=="
    End Function

    Function getName() As String
        Return "ODOTcadd.CreateNewProject"
    End Function


    Public Function WriteReg(sKey As String, strValueName As String, strValue As String) As String
        ' SetValue needs the key path to exist, so CreateSubKey builds any missing levels first.
        My.Computer.Registry.CurrentUser.CreateSubKey(sKey).Close()
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\" + sKey, strValueName, strValue)

        Return ""
    End Function

    Public Function GetReg(sKey As String, strValueName As String) As String
        Dim strValue As String = ""

        ' A missing key or value yields an empty string, which GAnalyticsCheck treats as no stored
        ' answer.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + sKey, strValueName, Nothing) Is Nothing Then
        Else
            strValue = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\" + sKey, strValueName, Nothing))
        End If
        Return strValue
    End Function

    Public Function PromptAllowTracking() As String
        ' Cleared first so that an answer from an earlier dialog cannot be mistaken for this one.
        tempValue = ""
        Dim output As String = Nothing

        Dim dialog As New frmGA
        dialog.ShowDialog(frmNewProject)
        dialog.Dispose()

        If tempValue = "6" Then
            output = "6"
        Else
            output = "7"
        End If

        Return output
    End Function

    Function GAnalyticsCheck() As Boolean
        Dim ga As New cUAMeasure


        Dim blnConn As Boolean = My.Computer.Network.IsAvailable


        ' Users in the matching domain are opted in without a prompt, and the result is recorded
        ' as a Yes would be.
        If Environ("USERDNSDOMAIN") = "AGENCY.EXAMPLE" Then
            BoolOptIn = True
            WriteReg("Software\NORVERIO\CADD\Analytics", "boolOptIn", "True")
            WriteReg("Software\NORVERIO\CADD\Analytics", "TimeStamp", CStr(Now))


        ElseIf blnConn = False Then
            ' The flag is cleared for this run only; nothing is written, so the stored answer
            ' survives.
            BoolOptIn = False

        Else


            If GetReg("Software\NORVERIO\CADD\Analytics", "boolOptIn") = "False" Then

                Dim ts As String
                Dim time1 As DateTime = Now
                ts = GetReg("Software\NORVERIO\CADD\Analytics", "TimeStamp")
                ' CDate needs a readable TimeStamp; every branch that writes "False" also writes
                ' one.
                Dim time2 As DateTime = CDate(ts)

                ' With "d", DateDiff counts the calendar-day boundaries crossed. A refusal stored
                ' on the 1st and checked on the 6th gives 5, so the dialog reappears; checked on
                ' the 5th, it gives 4 and the flag stays off.
                Dim differenceInDays As Integer = DateDiff("d", time2, time1)

                If differenceInDays >= 5 Then
                    If PromptAllowTracking() = "6" Then
                        BoolOptIn = True
                        WriteReg("Software\NORVERIO\CADD\Analytics", "boolOptIn", "True")
                        WriteReg("Software\NORVERIO\CADD\Analytics", "TimeStamp", CStr(Now))
                    Else
                        BoolOptIn = False
                        WriteReg("Software\NORVERIO\CADD\Analytics", "boolOptIn", "False")
                        WriteReg("Software\NORVERIO\CADD\Analytics", "TimeStamp", CStr(Now))

                    End If

                Else
                    BoolOptIn = False
                End If

            ElseIf GetReg("Software\NORVERIO\CADD\Analytics", "boolOptIn") = "True" Then
                BoolOptIn = True
            Else

                ' When no answer is stored, or the value is neither True nor False, the first
                ' prompt is shown and either reply is saved with the current time.
                If PromptAllowTracking() = "6" Then
                    BoolOptIn = True
                    WriteReg("Software\NORVERIO\CADD\Analytics", "boolOptIn", "True")
                    WriteReg("Software\NORVERIO\CADD\Analytics", "TimeStamp", CStr(Now))
                Else
                    BoolOptIn = False
                    WriteReg("Software\NORVERIO\CADD\Analytics", "boolOptIn", "False")
                    WriteReg("Software\NORVERIO\CADD\Analytics", "TimeStamp", CStr(Now))

                End If

            End If

        End If

        If BoolOptIn = True Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Function encryptSha1(ByVal keyString As String, ByVal str As String) As String
        On Error GoTo err_handler

        Dim objASCII As New System.Text.ASCIIEncoding()
        Dim objHMACSHA1 As New System.Security.Cryptography.HMACSHA1
        Dim myKey() As Byte
        Dim myKeyString As String
        Dim HashValue() As Byte

        ' The key uses the URL-safe Base64 alphabet, so '-' and '_' are mapped back to '+' and '/'
        ' before decoding.
        myKeyString = Replace(keyString, "-", "+")
        myKeyString = Replace(myKeyString, "_", "/")
        myKey = UA.decodeBase64(myKeyString)
        objHMACSHA1.Key = myKey
        HashValue = objHMACSHA1.ComputeHash(objASCII.GetBytes(str))

        ' The digest is encoded to Base64 and mapped to the URL-safe alphabet, reversing the key
        ' mapping.
        myKeyString = tob64(HashValue)
        myKeyString = Replace(myKeyString, "+", "-")
        encryptSha1 = Replace(myKeyString, "/", "_")
        objASCII = Nothing
        objHMACSHA1 = Nothing

        Exit Function


err_handler:

        Dim i As Long
        Dim l As Long
        Dim b As String

        ' On any failure a random string is returned instead. Its length is
        ' Int(Len(keyString)*Rnd)+10, so a 20-character key gives 10 to 29 characters, each from
        ' Chr(38) through Chr(122).
        Randomize()
        'pick random length
        l = Int(Len(keyString) * Rnd) + 10

        'generate Random string
        b = ""
        For i = 1 To l
            b = b & Chr(Int(85 * Rnd + 38))
        Next

        Return b


    End Function


    Public Function tob64(ByRef arrData As Byte()) As String

        ' An MSXML element typed bin.base64 does the conversion: assigning bytes to nodeTypedValue
        ' makes Text the Base64 form, and decodeBase64 runs the same path in reverse.
        Dim objXML As New MSXML2.DOMDocument60
        Dim objNode As Object
        Dim out As String

        objNode = objXML.createElement("b64")
        objNode.DataType = "bin.base64"
        objNode.nodeTypedValue = arrData
        out = objNode.Text

        objNode = Nothing
        objXML = Nothing
        Return out

    End Function 'tob64

    Public Function decodeBase64(ByVal strData As String) As Byte()
        Dim objXML As New MSXML2.DOMDocument60
        Dim objNode As Object
        Dim out() As Byte

        objNode = objXML.createElement("b64")
        objNode.DataType = "bin.base64"
        objNode.Text = strData
        out = CType(objNode.nodeTypedValue, Byte())

        objNode = Nothing
        objXML = Nothing
        Return out
    End Function 'decodeBase64

End Module
