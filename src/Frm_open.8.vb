' Part of the Frm_open form that sends clicks on the ToolStripDel toolbar item to the form's
' DeleteData routine.
Imports System.Windows.Forms
Imports Stimulsoft.Report
Imports MySql.Data.MySqlClient
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid




Partial Public Class Frm_open
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Handles clause attaches this handler to ToolStripDel's Click event, so no AddHandler
    ''' call is needed.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        DeleteData()
    End Sub

End Class
