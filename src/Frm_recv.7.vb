' Routes each click on the form's ToolStripDel toolbar button to DeleteData, ignoring the sender
' and event arguments.
Imports MySql.Data.MySqlClient
Imports System.Management
Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripDel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

End Class
