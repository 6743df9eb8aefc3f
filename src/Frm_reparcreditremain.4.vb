' Computes an overdue adjustment amount for the focused grid row and switches which filter
' controls the report form shows for each report mode. CalAdj counts days from the row's Dateline
' to a check date, reads a rate from Fineformula chosen by mCardFinetype, and writes the result
' into the shared fields mAdjmoney and mTotalAdjmoney. Type 1 adds to mTotalAdjmoney, so the value
' it holds before the call matters. The RadioButton click handlers each set control visibility and
' position for one mode. BtnSeek2 opens a lookup dialog and copies the chosen code from shared
' myFormParameterStrA into TxtCode2.
Imports NorsaTor.NET.myModule

Partial Public Class Frm_reparcreditremain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Needs a focused row with Dateline and Paymoney, and the shared mCardFinetype, myDayadj and
    ''' mItem set beforehand. If mCardFinetype is not "1" to "4", no branch runs and both amounts
    ''' keep their earlier values.
    ''' </summary>
    Private Sub CalAdj(ByVal ChkDate As Date)
        Try
            ' The Finally block restores the default cursor, so an error does not leave it stuck
            ' on wait.
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ' DayOfYear counts whole days here, as Day does, and the week arguments have no
            ' effect. The count is positive when ChkDate is later; for example, Dateline Jan 1 and
            ' ChkDate Jan 31 give 30.
            mDateQuan = DateDiff(DateInterval.DayOfYear, GridView.GetFocusedRowCellValue("Dateline"), CDate(ChkDate), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
            Dim sqlstr As String
            ' Per-period percentage that compounds on the running total.
            If mCardFinetype = "1" Then     '每期利息(%)
                sqlstr = "Select  Finetype1  From Fineformula "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sqlstr
                    .Connection = myConn
                    ' The shared reader is closed right after one value is read, so later commands
                    ' can use the connection.
                    mySqldr = .ExecuteReader
                End With
                ' Only the first row is used. With an empty table Read returns False, HasRows is
                ' False, and the rate falls back to 0.
                mySqldr.Read()
                If mySqldr.HasRows = True Then
                    mFinetype = mySqldr.Item("Finetype1")
                Else
                    mFinetype = 0
                End If
                mySqldr.Close()

                ' A fine applies only when days overdue are strictly greater than the grace days;
                ' being exactly at myDayadj gives 0.
                If mDateQuan > myDayadj Then     '逾期利息
                    ' For example, Paymoney 1000, a running total of 0 and a rate of 5 give 50. A
                    ' second call then gives (1000+50)*5/100 = 52.5, so repeated calls compound.
                    mAdjmoney = (GridView.GetFocusedRowCellValue("Paymoney") + mTotalAdjmoney) * mFinetype / 100
                Else
                    mAdjmoney = 0
                End If
                ' Accumulates; the caller must reset mTotalAdjmoney to start a fresh row.
                mTotalAdjmoney = mTotalAdjmoney + mAdjmoney
            End If

            ' Fixed amount per period times the period count. It replaces the total instead of
            ' adding to it, and leaves it unchanged when the row is not overdue.
            If mCardFinetype = "2" Then      '每期利息(金额)
                sqlstr = "Select  Finetype2  From Fineformula "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sqlstr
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

                If mDateQuan > myDayadj Then     '逾期利息
                    ' For example, a rate of 20 with mItem 3 gives 60.
                    mTotalAdjmoney = mFinetype * mItem
                End If
            End If

            ' Simple rate over mItem periods on Paymoney, replacing the total when overdue.
            If mCardFinetype = "3" Then   '综合年华利率
                sqlstr = "Select  Finetype3  From Fineformula "
                With myCmd
                    .CommandType = CommandType.Text
                    .CommandText = sqlstr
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

                If mDateQuan > myDayadj Then     '逾期利息
                    ' For example, Paymoney 1000, mItem 3 and a rate of 2 give 1000*3*2/100 = 60.
                    mTotalAdjmoney = (GridView.GetFocusedRowCellValue("Paymoney") * mItem * mFinetype / 100)
                End If
            End If

            ' Reads no rate from Fineformula and uses mItem in both factors.
            If mCardFinetype = "4" Then  '复利
                If mDateQuan > myDayadj Then     '逾期利息
                    ' For example, Paymoney 1000 and mItem 3 give 1000*3*3/100 = 90.
                    mTotalAdjmoney = (GridView.GetFocusedRowCellValue("Paymoney") * mItem * mItem / 100)
                End If
            End If

        Catch evy As Exception
            ' Errors such as a DBNull Dateline or a failed query are shown and swallowed. The
            ' amounts may then hold whatever the branch had assigned before the failure.
            MessageBox.Show(mErrorMsg & evy.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Finally
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' Closes the reader if an exception came between ExecuteReader and the normal Close,
            ' so the connection is not left busy.
            If mySqldr IsNot Nothing AndAlso Not mySqldr.IsClosed Then
                mySqldr.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Mode with a begin/end date range plus type and status filters. TxtCode1 is cleared so a
    ''' hidden old code cannot feed the query.
    ''' </summary>
    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbTrans.Visible = True
        LbStatus.Visible = True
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
        LbMonth.Visible = False
        ComboMonth.Visible = False
        TxtYear.Visible = False
        ProgressBar.Value = 0
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub

    ''' <summary>
    ''' Date range plus a single code lookup with the person label.
    ''' </summary>
    Private Sub RadioButton2__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPerson.Visible = True
        LbTrans.Visible = True
        LbStatus.Visible = True
        TxtCode1.Text = ""
        TxtCode1.Visible = True
        BtnSeek.Visible = True
        ' These positions are reset because RadioButton9 moves the same two controls higher up.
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
        LbMonth.Visible = False
        ComboMonth.Visible = False
        TxtYear.Visible = False
        ProgressBar.Value = 0
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub

    ''' <summary>
    ''' Same layout as mode 2, but the zone label is shown in place of the person label.
    ''' </summary>
    Private Sub RadioButton3__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.Click
        LbBeginday.Visible = True
        LbEndday.Visible = True
        LbPerson.Visible = False
        LbTrans.Visible = True
        LbStatus.Visible = True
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
        LbMonth.Visible = False
        ComboMonth.Visible = False
        TxtYear.Visible = False
        ProgressBar.Value = 0
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub

    ''' <summary>
    ''' Single-date mode: only the begin date is visible, with the type and status filters.
    ''' </summary>
    Private Sub RadioButton4__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton4.Click
        LbBeginday.Visible = True
        LbEndday.Visible = False
        LbPerson.Visible = False
        LbTrans.Visible = True
        LbStatus.Visible = True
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
        LbMonth.Visible = False
        ComboMonth.Visible = False
        TxtYear.Visible = False
        ProgressBar.Value = 0
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub

    ''' <summary>
    ''' End date only, plus ComboChk and TxtItem with their label.
    ''' </summary>
    Private Sub RadioButton5__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton5.Click
        LbBeginday.Visible = False
        LbEndday.Visible = True
        LbPerson.Visible = False
        LbTrans.Visible = True
        LbStatus.Visible = True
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
        LbMonth.Visible = False
        ComboMonth.Visible = False
        TxtYear.Visible = False
        ProgressBar.Value = 0
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub

    ''' <summary>
    ''' No date or code input; only the type and status combos remain.
    ''' </summary>
    Private Sub RadioButton6__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton6.Click
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbPerson.Visible = False
        LbTrans.Visible = True
        LbStatus.Visible = True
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
        LbMonth.Visible = False
        ComboMonth.Visible = False
        TxtYear.Visible = False
        ProgressBar.Value = 0
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub

    ''' <summary>
    ''' Month/year mode; the three controls are placed at fixed points each time the mode is chosen.
    ''' </summary>
    Private Sub RadioButton7__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton7.Click
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbPerson.Visible = False
        LbTrans.Visible = True
        LbStatus.Visible = True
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
        LbMonth.Visible = True
        ComboMonth.Visible = True
        TxtYear.Visible = True
        LbMonth.Location = New System.Drawing.Point(559, 85)
        ComboMonth.Location = New System.Drawing.Point(663, 82)
        TxtYear.Location = New System.Drawing.Point(718, 83)
        ProgressBar.Value = 0
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub

    ''' <summary>
    ''' Same layout as mode 7.
    ''' </summary>
    Private Sub RadioButton8__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton8.Click
        LbBeginday.Visible = False
        LbEndday.Visible = False
        LbPerson.Visible = False
        LbTrans.Visible = True
        LbStatus.Visible = True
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
        LbMonth.Visible = True
        ComboMonth.Visible = True
        TxtYear.Visible = True
        LbMonth.Location = New System.Drawing.Point(559, 85)
        ComboMonth.Location = New System.Drawing.Point(663, 82)
        TxtYear.Location = New System.Drawing.Point(718, 83)
        ProgressBar.Value = 0
        LbDays.Visible = False
        TxtDays.Visible = False
        LbCardbegin.Visible = False
        LbCardend.Visible = False
        TxtCode2.Visible = False
        BtnSeek2.Visible = False
    End Sub

    ''' <summary>
    ''' Code-range mode: TxtCode1 to TxtCode2 plus a days field. It hides the date, type and status
    ''' inputs, and unlike the other modes it does not reset the progress bar.
    ''' </summary>
    Private Sub RadioButton9__Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton9.Click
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
        LbMonth.Visible = False
        ComboMonth.Visible = False
        TxtYear.Visible = False
        LbChk.Visible = False
        LbZone.Visible = False
        LbDays.Visible = True
        TxtDays.Visible = True
        LbCardbegin.Visible = True
        LbCardend.Visible = True
        TxtCode2.Visible = True
        BtnSeek2.Visible = True
        ' Moves the first code box and its button up into the row freed by the hidden date fields;
        ' the other code modes move them back.
        BtnSeek.Location = New System.Drawing.Point(849, 54)
        TxtCode1.Location = New System.Drawing.Point(663, 56)
    End Sub

    ''' <summary>
    ''' Only acts in mode 9, where TxtCode2 is visible.
    ''' </summary>
    Private Sub BtnSeek2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeek2.Click
        If RadioButton9.Checked = True Then
            Dim mySeek As New Frm_seekarcredit
            mySeek.Location = New System.Drawing.Point(129, 101)
            ' Modal, so the shared parameter is read only after the dialog closes.
            mySeek.ShowDialog(Me)
            ' A blank or whitespace-only result leaves TxtCode2 unchanged.
            If Trim(myFormParameterStrA).Length > 0 Then
                TxtCode2.Text = myFormParameterStrA
            End If
        End If
    End Sub

End Class
