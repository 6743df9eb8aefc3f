' Works out the overdue fine for the grid's focused row and switches the form's query filters
' between seven modes. CalAdj gets the days overdue from that row's Dateline and a check date. It
' reads a rate from the Fineformula table over the shared myCmd/myConn, then writes the result
' into the form-level mTotalAdjmoney field under the mode held in mCardFinetype. The right row
' must be focused before CalAdj is called, and mTotalAdjmoney, mItem and myDayadj must already
' hold their values. The RadioButton handlers show and hide the filter inputs for each query
' option. BtnSeek2 fills the upper card-code box from a search dialog.
Partial Public Class Frm_reparcardremain
    Inherits System.Windows.Forms.Form

#Region " Windows 窗体设计器生成的代码 "

#End Region

    ' 函数名称    : CalAdj
    ' 功能描述    : 计算拖欠金额
#Region " CalAdj "
    ''' <summary>
    ''' Leaves its result in mTotalAdjmoney and also sets mDateQuan, mFinetype and mAdjmoney. A mode
    ''' value other than "1" to "4" changes nothing except mDateQuan. An exception is shown in a
    ''' message box prefixed by mErrorMsg and is not rethrown, so callers cannot tell a failed call
    ''' from a zero fine.
    ''' </summary>
    Private Sub CalAdj(ByVal ChkDate As DateTime)
        Try
            Dim mySql As String

            Cursor.Current = Cursors.WaitCursor
            ' Whole days from the row's due date to ChkDate. The result is negative when ChkDate
            ' is earlier, so it never passes the grace check below.
            mDateQuan = DateDiff(DateInterval.DayOfYear, GridView.GetFocusedRowCellValue("Dateline"), ChkDate)
            ' 每天罚息 
            If mCardFinetype = "1" Then
                mySql = "Select  Finetype1  From Fineformula "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                ' HasRows reports whether the query returned anything at all. An empty Fineformula
                ' table therefore gives a rate of 0 rather than an error from Item. Only the first
                ' row's rate is used.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mFinetype = mySqldr.Item("Finetype1")
                Else
                    mFinetype = 0
                End If
                ' The reader is closed before the next command so myCmd and myConn are free for
                ' another reader.
                mySqldr.Close()
                ' myDayadj acts as a grace period: only days strictly beyond it earn a fine.
                If mDateQuan > myDayadj Then
                    ' Compounds on the running total. With Paymoney 1000 and a rate of 1, the
                    ' first call adds 10 and the next adds (1000+10)*1/100 = 10.1, giving 20.1.
                    ' The total keeps growing across calls until something outside this method
                    ' resets mTotalAdjmoney.
                    mAdjmoney = (GridView.GetFocusedRowCellValue("Paymoney") + mTotalAdjmoney) * mFinetype / 100
                Else
                    mAdjmoney = 0
                End If
                ' Inside the grace period mAdjmoney is 0, so the total is carried forward
                ' unchanged rather than cleared.
                mTotalAdjmoney += mAdjmoney
            End If
            ' 每月罚息
            If mCardFinetype = "2" Then
                mySql = "Select  Finetype2  From Fineformula "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mFinetype = mySqldr.Item("Finetype2")
                Else
                    mFinetype = 0
                End If
                mySqldr.Close()
                If mDateQuan > myDayadj Then
                    ' Replaces the total instead of adding to it: the rate times mItem. A rate of
                    ' 5 with mItem 3 gives 15, however large Paymoney is.
                    mTotalAdjmoney = mFinetype * mItem
                End If
            End If
            ' 固定罚息
            If mCardFinetype = "3" Then
                mySql = "Select  Finetype3  From Fineformula "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = mySql
                    .Connection = myConn
                    mySqldr = .ExecuteReader
                End With
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mFinetype = mySqldr.Item("Finetype3")
                Else
                    mFinetype = 0
                End If
                mySqldr.Close()
                ' Within the grace period, modes 2 to 4 leave any earlier mTotalAdjmoney value in
                ' place.
                If mDateQuan > myDayadj Then
                    ' Percentage of the payment scaled by mItem. Paymoney 1000, mItem 3 and rate 2
                    ' give 1000*3*2/100 = 60.
                    mTotalAdjmoney = (GridView.GetFocusedRowCellValue("Paymoney") * mItem * mFinetype) / 100
                End If
            End If
            ' 罚息
            If mCardFinetype = "4" Then
                ' This mode reads no table; mItem acts as both the multiplier and the rate.
                If mDateQuan > myDayadj Then
                    ' Paymoney 1000 and mItem 3 give 1000*3*3/100 = 90.
                    mTotalAdjmoney = (GridView.GetFocusedRowCellValue("Paymoney") * mItem * mItem) / 100
                End If
            End If
        Catch Ex As Exception
            MessageBox.Show(mErrorMsg & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' The cursor is reset here whether the calculation succeeds or fails.
            Cursor.Current = Cursors.Default
        End Try

    End Sub
#End Region

    ' 函数名称    : RadioButton1_Click
#Region "RadioButton1_Click"
    ''' <summary>
    ''' Query by date range, type and status with no code entry. TxtCode1 is cleared as well as
    ''' hidden so an old code does not carry into this query.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbTrans.Visible = True
        LbStatus.Visible = True
        LbBeginday.Visible = True
        LbEndday.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = False
        TxtItem.Visible = False
        LbPerson.Visible = False
        LbChk.Visible = False
        LbZone.Visible = False
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub
#End Region

    ' 函数名称    : RadioButton2__Click
#Region "RadioButton2__Click"
    ''' <summary>
    ''' Same date, type and status filters plus a code box with the person label. The code box and
    ''' its search button move back to the lower row because option 7 moves them up.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbTrans.Visible = True
        LbStatus.Visible = True
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPerson.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        BtnSeek.Location = New System.Drawing.Point(847, 133)
        TxtCode1.Location = New System.Drawing.Point(661, 135)
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = False
        TxtItem.Visible = False
        LbChk.Visible = False
        LbZone.Visible = False
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub
#End Region

    ' 函数名称    : RadioButton3__Click
#Region "RadioButton3__Click"
    ''' <summary>
    ''' Like option 2, but the code box sits under the zone label instead of the person label.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbTrans.Visible = True
        LbStatus.Visible = True
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPerson.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        BtnSeek.Location = New System.Drawing.Point(847, 133)
        TxtCode1.Location = New System.Drawing.Point(661, 135)
        Txtdaybegin.Visible = True
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = False
        TxtItem.Visible = False
        LbChk.Visible = False
        LbZone.Visible = True
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub
#End Region

    ' 函数名称    : RadioButton4__Click
#Region "RadioButton4__Click"
    ''' <summary>
    ''' Only the start date is shown, next to type and status.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbTrans.Visible = True
        LbStatus.Visible = True
        LbBeginday.Visible = True
        LbEndday.Visible = False
        LbPerson.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        Txtdaybegin.Visible = True
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = False
        TxtItem.Visible = False
        LbChk.Visible = False
        LbZone.Visible = False
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub
#End Region

    ' 函数名称    : RadioButton5__Click
#Region "RadioButton5__Click"
    ''' <summary>
    ''' Only the end date is shown, together with ComboChk and TxtItem.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbTrans.Visible = True
        LbStatus.Visible = True
        LbBeginday.Visible = False
        LbEndday.Visible = True
        LbPerson.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = True
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = True
        TxtItem.Visible = True
        LbChk.Visible = True
        LbZone.Visible = False
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub
#End Region

    ' 函数名称    : RadioButton6__Click
#Region "RadioButton6__Click"
    ''' <summary>
    ''' Only the type and status combos stay visible; both date boxes and the code box are hidden.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbTrans.Visible = True
        LbStatus.Visible = True
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbPerson.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = False
        BtnSeek.Visible = False
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = True
        ComboCardstatus.Visible = True
        ComboChk.Visible = False
        TxtItem.Visible = False
        LbChk.Visible = False
        LbZone.Visible = False
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub
#End Region

    ' 函数名称    : RadioButton7__Click
#Region "RadioButton7__Click"
    ''' <summary>
    ''' Swaps the date, type and status filters for a card range (TxtCode1 to TxtCode2) plus a days
    ''' box. The code box and its button move up to the top row, and LbChk moves with them.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbTrans.Visible = False
        LbStatus.Visible = False
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbPerson.Visible = False
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        Txtdaybegin.Visible = False
        Txtdayend.Visible = False
        ComboArtype.Visible = False
        ComboCardstatus.Visible = False
        ComboChk.Visible = False
        TxtItem.Visible = False
        LbChk.Visible = False
        LbZone.Visible = False
        LbDays.Visible = True
        LbChk.Location = New System.Drawing.Point(560, 33)
        TxtDays.Visible = True
        LbCardbegin.Visible = True
        LbCardend.Visible = True
        TxtCode2.Visible = True
        BtnSeek2.Visible = True
        BtnSeek.Location = New System.Drawing.Point(849, 54)
        TxtCode1.Location = New System.Drawing.Point(663, 56)
    End Sub
#End Region

    ''' <summary>
    ''' The lookup works only while option 7 is selected; otherwise the click does nothing.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        If RadioButton7.Checked Then '按卡号
            Dim myForm As New Frm_seekarcard
            myForm.Location = New System.Drawing.Point(129, 101)
            ' Shown modally with this form as owner, so the code below runs only after the dialog
            ' closes.
            myForm.ShowDialog(Me)
            ' The choice comes back through myFormParameterStrA. A blank or whitespace-only value,
            ' such as from a cancelled search, leaves TxtCode2 as it was.
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode2.Text = myFormParameterStrA
            End If
        End If
    End Sub

End Class
