' The grid behaviour the forms rest on, through Frm_deposit's own grids (stubs/DevExpress.XtraGrid.vb).
Public Class DevExpressTests
    Inherits FormDriver

    Private Shared Function Depositdetail(ParamArray remain As Decimal()) As DataTable
        Dim dt As New DataTable("Depositdetail")
        dt.Columns.Add("Item", GetType(Integer))
        dt.Columns.Add("Deposit", GetType(Decimal))
        dt.Columns.Add("Depositremain", GetType(Decimal))
        dt.Columns.Add("Status", GetType(String))
        For i As Integer = 0 To remain.Length - 1
            dt.Rows.Add(i + 1, remain(i), remain(i), "N")
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    <Fact>
    Public Sub ColumnsAreFoundByFieldName()
        Using f As New Frm_deposit
            Assert.Same(f.ItemRef, f.GridViewRef.Columns("Item"))
            Assert.Null(f.GridViewRef.Columns("Usercode"))
        End Using
    End Sub

    <Fact>
    Public Sub ValuesSetAfterAddNewRowLandInTheBoundTable()
        Using f As New Frm_deposit
            Dim dt As DataTable = Depositdetail(500D)
            f.GridControlDetail.DataSource = dt
            f.GridViewDetail.AddNewRow()
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Item"), f.GridViewDetail.RowCount)
            f.GridViewDetail.SetFocusedRowCellValue(f.GridViewDetail.Columns("Deposit"), CDbl(1000))
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal(2, dt.Rows(1)("Item"))
            Assert.Equal(1000D, dt.Rows(1)("Deposit"))
            Assert.Equal(500D, dt.Rows(0)("Deposit"))
        End Using
    End Sub

    <Fact>
    Public Sub MoveNextWalksEveryRowOnce()
        Using f As New Frm_deposit
            f.GridControlDetail.DataSource = Depositdetail(1D, 2D, 3D)
            Dim seen As New List(Of Object)
            f.GridViewDetail.MoveFirst()
            For i As Integer = 0 To f.GridViewDetail.RowCount - 1
                seen.Add(f.GridViewDetail.GetFocusedRowCellValue("Item"))
                f.GridViewDetail.MoveNext()
            Next
            Assert.Equal(New Object() {1, 2, 3}, seen.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub SumSummaryLeavesOutDeletedRows()
        Using f As New Frm_deposit
            f.GridControlDetail.DataSource = Depositdetail(750D, 250.5D, 100D)
            f.GridViewDetail.FocusedRowHandle = 2
            f.GridViewDetail.DeleteRow(f.GridViewDetail.FocusedRowHandle)
            f.GridViewDetail.UpdateTotalSummary()
            Assert.Equal(1000.5D, CDec(f.Depositremain.SummaryItem.SummaryValue))
        End Using
    End Sub

End Class
