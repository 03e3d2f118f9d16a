''' <summary>
''' Sends usage hits to the analytics collector with the Measurement Protocol (version 1, a
''' form-encoded POST). UA_COLLECT_URL in the environment names another collector address.
''' </summary>
Public Class cUAMeasure

    Public browser As New cBrowser
    Dim stPage As String = ""

    Private Sub postHit(ByVal stHit As String)
        Dim stUrl As String = Environ("UA_COLLECT_URL")
        If stUrl = "" Then
            stUrl = "https://www.google-analytics.com/collect"
        End If

        browser.post(stUrl, "v=1&tid=" & Uri.EscapeDataString(getUACode()) & "&cid=" & Uri.EscapeDataString(getUserHash()) &
                     "&an=" & Uri.EscapeDataString(getName()) & "&av=" & Uri.EscapeDataString(getVersion()) &
                     "&t=screenview&cd=" & Uri.EscapeDataString(stPage) & stHit)
    End Sub

    ''' <summary>
    ''' A screen view named page, which starts the session.
    ''' </summary>
    Public Sub postAppView(ByVal page As String)
        stPage = page
        postHit("&sc=start")
    End Sub

    ''' <summary>
    ''' Ends the session that postAppView started. Nothing is sent when this instance posted no view.
    ''' </summary>
    Public Sub postAppKill()
        If stPage <> "" Then
            postHit("&sc=end")
        End If
    End Sub

    Public Sub tearDown()
        browser.Dispose()
    End Sub

End Class

''' <summary>
''' The HTTP client that posts the hits. isOk tells whether the last post was answered with
''' success; a failed post leaves it False and throws nothing.
''' </summary>
Public Class cBrowser
    Inherits System.Net.WebClient

    Public isOk As Boolean

    Public Sub post(ByVal stUrl As String, ByVal stData As String)
        isOk = False
        Try
            Headers(System.Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
            UploadString(stUrl, stData)
            isOk = True
        Catch ex As Exception
        End Try
    End Sub

End Class
