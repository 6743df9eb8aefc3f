''' <summary>The program's name, version (myVersionNo) and company.</summary>
Public Class Frm_about

    Private Sub Frm_about_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LbProgram.Text = Application.ProductName
        ' The prefix is a fixed literal joined to myVersionNo; this form reads no language file
        ' that could replace it.
        LbVersion.Text = "เวอร์ชัน " & myVersionNo
        LbCompany.Text = myCompanyName
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        Me.Close()
    End Sub
End Class
