' Handles the form's interactive events. Cost fields add up into a total cost when focus leaves
' them, and the price field turns that total into a profit. A picture grid lets the user attach
' image files to rows and preview them. Every preview goes through ShowPicture, which receives the
' focused row's Picturepath cell from the grid click, the refresh button and the cell-editor
' event. Keyboard shortcuts route to SaveData, DeleteData, ClearText, PrintData and SwitchMode,
' and a copy button fills the Give fields from the Own fields.
Partial Public Class Frm_car
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Me.Close()
    End Sub

    ' Not wired to GridViewCaraccs.KeyDown: GridViewCaraccs_KeyDown (Frm_car.8.vb) handles it once.
    Private Sub GridViewCaraccs_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter and Down both send Tab so focus moves forward as on a data-entry form, while Up
        ' sends Shift+Tab to move back.
        If e.KeyCode = Keys.Enter Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            SendKeys.SendWait("+{Tab}")
        ElseIf e.KeyCode = Keys.F2 Then
            ' F2 to F6 map to save, delete, clear, and print with mode "P" or "D"; F12 replaces
            ' the caption with whatever SwitchMode returns for the current one.
            Call SaveData()
        ElseIf e.KeyCode = Keys.F3 Then
            Call DeleteData()
        ElseIf e.KeyCode = Keys.F4 Then
            Call ClearText()
        ElseIf e.KeyCode = Keys.F5 Then
            Call PrintData("P")
        ElseIf e.KeyCode = Keys.F6 Then
            Call PrintData("D")
        ElseIf e.KeyCode = Keys.F9 Then
            Me.Close()
        ElseIf e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        ElseIf e.Control And e.KeyCode = Keys.L Then
            ' Ctrl+L does nothing when myVersion is "SS"; otherwise the form's name is placed in
            ' the shared myFormParameterStrA before the language dialog opens modally.
            If myVersion = "SS" Then Exit Sub
            myFormParameterStrA = Me.Name
            Dim FrmLanguage As New Frm_language()
            FrmLanguage.Location = New Point(129, 101)
            FrmLanguage.ShowDialog()
        End If

    End Sub

    Private Sub TxtCar_cost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCar_cost.Leave
        ' All three cost fields run the same sum on Leave, so editing any one of them refreshes
        ' the total from all three, e.g. 1000 + 200 + 50 gives 1250.
        TxtTotalcost.Value = TxtCar_cost.Value + TxtFree_cost.Value + TxtOther_cost.Value
    End Sub

    Private Sub TxtFree_cost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtFree_cost.Leave
        TxtTotalcost.Value = TxtCar_cost.Value + TxtFree_cost.Value + TxtOther_cost.Value
    End Sub

    Private Sub TxtOther_cost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtOther_cost.Leave
        TxtTotalcost.Value = TxtCar_cost.Value + TxtFree_cost.Value + TxtOther_cost.Value
    End Sub

    Private Sub RpPictureadd_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RpPictureadd.ButtonClick
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|Bitmap files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        ' FilterIndex 1 preselects the Jpg filter; a cancelled dialog leaves the row untouched.
        If OpenFileDialog.ShowDialog() <> DialogResult.OK Then Exit Sub

        If OpenFileDialog.FileName.Length > 0 Then
            ' An existing description is kept and only an empty one gets the bare file name, while
            ' Picturepath is always overwritten with the full path.
            If Len(GridView.GetFocusedRowCellValue("Picturedes")) = 0 Then
                GridView.SetFocusedRowCellValue(GridView.Columns("Picturedes"), OpenFileDialog.SafeFileName)
            End If
            GridView.SetFocusedRowCellValue(GridView.Columns("Picturepath"), OpenFileDialog.FileName)
        End If
    End Sub

    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        Dim mPicturepath As String = Convert.ToString(GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath")))
        If Len(mPicturepath) > 0 Then ShowPicture(mPicturepath)
    End Sub

    Private Sub BtnAdditempic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdditempic.Click
        GridView.AddNewRow()
        GridView.SetFocusedRowCellValue(GridView.Columns("Picturedes"), "")
        GridView.SetFocusedRowCellValue(GridView.Columns("Picturepath"), "")
        GridView.AddNewRow()
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub BtnDeleteitempic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDeleteitempic.Click
        GridView.DeleteRow(GridView.FocusedRowHandle)
    End Sub

    Private Sub GridView_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.Click
        Dim mPicturepath As String = Convert.ToString(GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath")))
        If Len(mPicturepath) > 0 Then ShowPicture(mPicturepath)
    End Sub

    Private Sub ShowPicture(ByVal path As String)
        ' The old image is held and disposed only after the new one is assigned, so the control
        ' never shows a disposed image; Image.FromFile keeps the file open until its image is
        ' disposed.
        Dim oldImage As System.Drawing.Image = Picture.Image
        Picture.Image = System.Drawing.Image.FromFile(path)
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    Private Sub GridView_CustomRowCellEdit(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.CustomRowCellEditEventArgs) Handles GridView.CustomRowCellEdit
        Dim path As String = ""
        ' The DBNull check is needed because an empty cell returns DBNull, which cannot be
        ' assigned to a String.
        If Not IsDBNull(GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath"))) Then path = GridView.GetFocusedRowCellValue(GridView.Columns("Picturepath"))
        If path <> "" Then ShowPicture(path)
    End Sub

    Private Sub BtnCopyOwn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopyOwn.Click
        ' Each Own field overwrites its matching Give field, whatever the Give field held.
        TxtGivetitle.Text = TxtOwntitle.Text
        TxtGivename.Text = TxtOwnname.Text
        TxtGiveaddr1.Text = TxtOwnaddr1.Text
        TxtGiveaddr2.Text = TxtOwnaddr2.Text
        TxtGivetel.Text = TxtOwntel.Text
        TxtGiveidcard.Text = TxtOwnidcard.Text
        TxtGiveidcardexp.Text = TxtOwnicardexp.Text
    End Sub

    Private Sub TxtTotalprice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotalprice.Leave
        ' Profit uses TxtTotalcost as last set by the cost Leave handlers, e.g. price 1500 minus
        ' total 1250 gives 250, and is only recalculated when the price field loses focus.
        TxtProfit.Value = TxtTotalprice.Value - TxtTotalcost.Value
    End Sub

End Class
