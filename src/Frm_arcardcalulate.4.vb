' Part of the form's partial class that routes a click on BtnCalmoney to ShowCalculate.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Common

Imports System.Drawing.Drawing2D
Imports System.Drawing.Graphics
Imports Stimulsoft.Report
Partial Public Class Frm_arcardcalulate
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The Handles clause does the event binding, so renaming BtnCalmoney requires updating this
    ''' clause.
    ''' </summary>
    Private Sub BtnCalmoney_Click(sender As Object, e As EventArgs) Handles BtnCalmoney.Click
        ShowCalculate()
    End Sub

End Class
