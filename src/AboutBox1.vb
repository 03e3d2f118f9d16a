''' <summary>
''' Fills the about box's caption and labels from the assembly's application info when it loads, and
''' closes the box when OK is clicked.
''' </summary>
Public Class AboutBox1

    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = "About " + My.Application.Info.Title
        lblTitle.Text = My.Application.Info.Title
        ' StartTests builds the same "Version " plus Info.Version string and compares it with this
        ' label, so the two formats must stay in step.
        lblVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString)
        lblCopyright.Text = My.Application.Info.Copyright
        lblCompany.Text = My.Application.Info.CompanyName
        lblDescription.Text = My.Application.Info.Description

    End Sub

    Private Sub cmbOK_Click(sender As Object, e As EventArgs) Handles cmbOK.Click
        Me.Close()
    End Sub
End Class
