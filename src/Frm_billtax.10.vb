' Handles edits in the detail grid's focused row: choosing a pay type copies the text after its
' "=" into the Part cell, and editing the item-end or pay-money cell reruns the form's pay and tax
' calculations, with all of it gated by the shared mChkLoop flag.
Partial Public Class Frm_billtax
    Inherits System.Windows.Forms.Form

    Private Sub GridViewDetail_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridViewDetail.CellValueChanged
        ' While mChkLoop is False, every edit is ignored, including cell writes made by code.
        If mChkLoop = False Then Exit Sub

        Dim IntPos As Integer
        Dim Tpos As String

        If e.Column.Name = "Paytype" AndAlso GridViewDetail.GetFocusedRowCellValue("Paytype") IsNot Nothing AndAlso Not IsDBNull(GridViewDetail.GetFocusedRowCellValue("Paytype")) Then
            IntPos = 0 : Tpos = ""
            ' Scans from the second-to-last character back to the first, and each "=" found
            ' overwrites Tpos, so the leftmost "=" wins: "01=ABC" (length 6) finds "=" at position
            ' 3 and gives Tpos "ABC", while a value with no "=" leaves Tpos empty.
            For IntPos = (GridViewDetail.GetFocusedRowCellValue("Paytype").Length - 1) To 1 Step -1
                If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), IntPos, 1) = "=" Then Tpos = Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), IntPos + 1, GridViewDetail.GetFocusedRowCellValue("Paytype").Length)
            Next

            ' Part is filled only when the value starts with a two-digit code from "01" to "12";
            ' any other prefix leaves Part unchanged.
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "01" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "02" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "03" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "04" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "05" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "06" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "07" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "08" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "09" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "10" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "11" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)
            If Mid(GridViewDetail.GetFocusedRowCellValue("Paytype"), 1, 2) = "12" Then GridViewDetail.SetFocusedRowCellValue(GridViewDetail.Columns("Part"), Tpos)

        End If

        If e.Column.Name = "Itemend" Then
            ' Pay by item is recalculated before the tax.
            CalcPayByItem()
            CalTax()
        End If

        If e.Column.Name = "Paymoney" Then
            CalTax()
        End If

        ' Once past the guard, the flag always ends set to True.
        mChkLoop = True
    End Sub

End Class
