''' <summary>
''' Shows the software version in a label when loaded, and closes itself when OK is clicked.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SoftVerLbl.Text = "Version 5.00"

    End Sub

    Private Sub OKBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKBtn.Click

        Me.Close()

    End Sub

End Class
