Imports Microsoft.Win32
Imports WindowsApplication1

''' <summary>
''' Each test gets a scratch folder for its projects, settings that point at the standards
''' stand-in in stubs/ODOTcadd, and a stored refusal of usage recording, which it cleans up.
''' </summary>
Public MustInherit Class ProgramTest
    Implements IDisposable

    Public Const AnalyticsKey As String = "Software\NORVERIO\CADD\Analytics"
    Public Shared ReadOnly Standards As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "ODOTcadd"))
    Protected ReadOnly Scratch As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Friend ReadOnly Settings As WindowsApplication1.My.MySettings = WindowsApplication1.My.MySettings.Default

    Public Sub New()
        Directory.CreateDirectory(Scratch)
        Settings.strODOTcadd = Standards & "\"
        Settings.strProjectData = Scratch
        Settings.strProjectPCF = Scratch
        Registry.CurrentUser.DeleteSubKeyTree("Software\NORVERIO", False)
        UA.WriteReg(AnalyticsKey, "boolOptIn", "False")
        UA.WriteReg(AnalyticsKey, "TimeStamp", CStr(Now))
        Environment.SetEnvironmentVariable("USERDNSDOMAIN", Nothing)
    End Sub

    ''' <summary>Shows the program's main form as the program starts it; a Dialogs answers what it opens.</summary>
    Friend Function OpenForm() As frmNewProject
        Dim form = WindowsApplication1.My.MyProject.Forms.frmNewProject
        form.Show()
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Close()
        Next
        Registry.CurrentUser.DeleteSubKeyTree("Software\NORVERIO", False)
        Directory.Delete(Scratch, True)
    End Sub
End Class
