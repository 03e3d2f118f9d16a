''' <summary>
''' Asks the user whether usage data may be sent and passes the answer back through UA.tempValue,
''' which PromptAllowTracking reads after ShowDialog returns. Yes stores "6"; No, or any other way
''' of closing, leaves "7".
''' </summary>
Public Class frmGA

    ''' <summary>
    ''' The tooltips double as link storage: each click handler launches whatever text its tooltip
    ''' holds, so editing a tooltip changes the page that opens.
    ''' </summary>
    Dim lblPrivacyLinkToolTip As New ToolTip
    Dim lblGALinkToolTip As New ToolTip

    Private Sub frmGA_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        lblInfo.Text = "NORVERIO's Office of CADD and Mapping Services would like to send anonymous usage data to Google Analytics. No personal data is ever sent. This is strickly usage data. See our Privacy Policy below. By selecting Yes, you acknowledge that you have reviewed the terms of our Privacy Policy and consent to the collection of anonymous usage data of the ODOTcadd Standards." + vbCrLf + vbCrLf + "Please select Yes to contribute to the success of our standards."
        lblPrivacyLinkToolTip.SetToolTip(lblPrivacyLink, "http://www.agency.example/Standards/Documents/Privacy%20Policy.pdf")
        lblGALinkToolTip.SetToolTip(lblGALink, "https://www.google.com/analytics/terms/us.html")

    End Sub


    Private Sub lblPrivacyLink_Click(ByVal sender As Object, e As EventArgs) Handles lblPrivacyLink.Click
        System.Diagnostics.Process.Start(lblPrivacyLinkToolTip.GetToolTip(lblPrivacyLink))
    End Sub

    Private Sub lblGALink_Click(sender As Object, e As EventArgs) Handles lblGALink.Click
        System.Diagnostics.Process.Start(lblGALinkToolTip.GetToolTip(lblGALink))
    End Sub

    Private Sub cmbYes_Click(sender As Object, e As EventArgs) Handles cmbYes.Click
        UA.tempValue = "6"
        Close()
    End Sub


    Private Sub cmbNo_Click(sender As Object, e As EventArgs) Handles cmbNo.Click
        UA.tempValue = "7"
        Close()
    End Sub

    ''' <summary>
    ''' This runs after the button handlers too. Closing with the window's close box, or by any
    ''' route other than Yes, forces the answer to "7".
    ''' </summary>
    Private Sub frmGA_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If UA.tempValue = "6" Then
            Exit Sub
        Else

            UA.tempValue = "7"
        End If
    End Sub
End Class
