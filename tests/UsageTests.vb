Imports Microsoft.Win32
Imports WindowsApplication1

''' <summary>
''' Covers the registry-stored consent to usage recording and the hits sent to the collector.
''' </summary>
Public Class UsageTests
    Inherits ProgramTest

    ''' <summary>
    ''' These press the consent dialog's own buttons rather than setting DialogResult, so each
    ''' button's handler runs.
    ''' </summary>
    Shared ReadOnly Yes As Action(Of Form) = Sub(f) DirectCast(f, frmGA).cmbYes.PerformClick()
    Shared ReadOnly No As Action(Of Form) = Sub(f) DirectCast(f, frmGA).cmbNo.PerformClick()
    Shared ReadOnly Closed As Action(Of Form) = Sub(f) f.Close()

    Public Sub New()
        ' ProgramTest stores a refusal, so removing the key here starts each test with no stored
        ' choice.
        Registry.CurrentUser.DeleteSubKeyTree("Software\NORVERIO", False)
    End Sub

    <Fact>
    Public Sub WithNoStoredChoiceTheDialogAsksAndYesNoOrClosingItStoreTheAnswerAndTheTime()
        ' Each pair is an answer and the consent it must return and store. Closing the dialog
        ' counts as No.
        For Each answer In {(Yes, True), (No, False), (Closed, False)}
            Registry.CurrentUser.DeleteSubKeyTree("Software\NORVERIO", False)
            Using dialogs As New Dialogs(answer.Item1)
                Assert.Equal(answer.Item2, UA.GAnalyticsCheck())
                Assert.Equal({"Google Analytics"}, dialogs.Shown)
            End Using
            Assert.Equal(CStr(answer.Item2), UA.GetReg(AnalyticsKey, "boolOptIn"))
            ' The stored time must be the moment of the answer, within the last minute.
            Assert.InRange(CDate(UA.GetReg(AnalyticsKey, "TimeStamp")), Now.AddMinutes(-1), Now)
        Next
    End Sub

    <Fact>
    Public Sub AStoredRefusalIsAskedAgainOnlyAfterFiveDays()
        UA.WriteReg(AnalyticsKey, "boolOptIn", "False")
        UA.WriteReg(AnalyticsKey, "TimeStamp", CStr(Now.AddDays(-4)))
        Using dialogs As New Dialogs(Yes)
            Assert.False(UA.GAnalyticsCheck())
            Assert.Empty(dialogs.Shown)

            ' A refusal four days old is kept without asking. At five days the dialog asks again,
            ' and its Yes is stored.
            UA.WriteReg(AnalyticsKey, "TimeStamp", CStr(Now.AddDays(-5)))
            Assert.True(UA.GAnalyticsCheck())
            Assert.Equal({"Google Analytics"}, dialogs.Shown)
        End Using
        Assert.Equal("True", UA.GetReg(AnalyticsKey, "boolOptIn"))
    End Sub

    <Fact>
    Public Sub AStoredYesAndTheAgencyDomainAreOptedInWithoutAsking()
        Using dialogs As New Dialogs()
            UA.WriteReg(AnalyticsKey, "boolOptIn", "True")
            Assert.True(UA.GAnalyticsCheck())

            Registry.CurrentUser.DeleteSubKeyTree("Software\NORVERIO", False)
            ' With no stored key, this domain value alone opts the user in without a dialog and
            ' stores True.
            Environment.SetEnvironmentVariable("USERDNSDOMAIN", "AGENCY.EXAMPLE")
            Assert.True(UA.GAnalyticsCheck())
            Assert.Empty(dialogs.Shown)
        End Using
        Assert.Equal("True", UA.GetReg(AnalyticsKey, "boolOptIn"))
    End Sub

    <Fact>
    Public Sub OpeningTheProgramSendsAViewAndItsEndOnlyWhenOptedIn()
        Using collector As New Collector(), dialogs As New Dialogs()
            UA.WriteReg(AnalyticsKey, "boolOptIn", "False")
            UA.WriteReg(AnalyticsKey, "TimeStamp", CStr(Now))
            ' When opted out, opening and closing the form posts nothing.
            OpenForm().Close()
            Assert.Empty(collector.Hits)

            UA.WriteReg(AnalyticsKey, "boolOptIn", "True")
            ' Both hits are stored before Show returns: each post waits for the response, and
            ' Receive sends that only after adding the hit.
            OpenForm()
            Assert.Equal({"start", "end"}, collector.Hits.Select(Function(hit) hit("sc")))
            For Each hit In collector.Hits
                Assert.Equal("1", hit("v"))
                Assert.Equal("screenview", hit("t"))
                Assert.Equal("CreateNewProject.Open", hit("cd"))
                ' The ids go out escaped and the collector unescapes them, so they must equal the
                ' raw values.
                Assert.Equal(UA.getUserHash(), hit("cid"))
                Assert.Equal(UA.getUACode(), hit("tid"))
                Assert.Equal("ODOTcadd.CreateNewProject", hit("an"))
                Assert.Equal("CreateNewProject.v" & WindowsApplication1.My.MyProject.Application.Info.Version.ToString(), hit("av"))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub AFailedPostLeavesIsOkFalseAndThrowsNothing()
        ' Disposal closes the listener but leaves UA_COLLECT_URL on its port, so the post fails.
        Using collector As New Collector()
        End Using
        Assert.False(UA.registerUA("CreateNewProject.Open").browser.isOk)
    End Sub

    <Fact>
    Public Sub TheUserIdIsTheSameUrlSafe28CharactersOnEveryCall()
        Dim id = UA.getUserHash()
        ' The id is 28 characters: 27 from the URL-safe base64 alphabet plus one "=" pad, and it
        ' is the same on each call.
        Assert.Matches("^[A-Za-z0-9_-]{27}=$", id)
        Assert.Equal(id, UA.getUserHash())
    End Sub
End Class
