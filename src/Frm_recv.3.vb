' Fills rows of the receipt grid from the vehicle register, keeps the Amount total in TxtTotalall,
' handles the grid's function-key shortcuts and proposes the next document number. Editing
' Vehicle_machineno or Locationcode fires CellValueChanged, which calls ShowVehicle or
' ShowLocationcode. Those write back into the focused row while mChkLoop is False, so their own
' writes don't start another lookup. Each database routine picks the provider from myDatabasetype,
' opens myStrConn, reads through the shared mySqldr and closes the connection.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports NorsaTor.NET.SharedClass
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Public Class Frm_recv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies nine columns of the first Vehiclereg row whose machine number equals SeekCode into
    ''' the focused grid row, then recomputes the total. When CheckDup returns True, the user can
    ''' keep the row or answer No, which wipes it. When no vehicle matches, the row is wiped unless
    ''' its machine-number cell is "-".
    ''' </summary>
    Private Sub ShowVehicle(ByVal SeekCode As String)
        Dim mStr As String = ""
        ' mChkLoop stays False while this method writes grid cells, so CellValueChanged ignores
        ' those writes and does not start another lookup. It is set back to True on every path
        ' out of this method.
        mChkLoop = False
        ' A myDatabasetype of 0 selects OleDb, 1 selects SqlClient and 2 selects MySQL. Any other
        ' value leaves whatever objects the shared fields already hold.
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
            Case 1
                myConn = New SqlConnection
            Case 2
                myConn = New MySqlConnection
        End Select

        Try
            With myConn
                ' The connection is closed first because a connection string can only be assigned
                ' while the connection is closed.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With

            ' OleDb binds positional "?" markers, while SqlClient and MySQL bind by name. For type
            ' 1 the text ends "=@Vehicle_machineno", which must match the parameter name set
            ' below.
            mStr = "Select * From Vehiclereg where Vehicle_machineno =" & If(myDatabasetype = 0, "?", "@Vehicle_machineno") & "  "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                ' The parameter is held as Object, so its members are late-bound and the same
                ' lines work for all three provider types.
                Dim mParam As Object = .CreateParameter()
                mParam.ParameterName = "@Vehicle_machineno"
                mParam.Value = SeekCode
                .Parameters.Add(mParam)
                mySqldr = .ExecuteReader
            End With

            ' Only one Read is made, so if several rows share the machine number, only the first
            ' is used. HasRows reports whether the result had any rows at all.
            mySqldr.Read()
            Dim mMachineno As String = ""
            If mySqldr.HasRows = True Then
                mMachineno = mySqldr.Item("Vehicle_machineno")

                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_machineno"), mySqldr.Item("Vehicle_machineno"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_regno"), mySqldr.Item("Vehicle_regno"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_code"), mySqldr.Item("Vehicle_code"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brandcode"), mySqldr.Item("Vehicle_brandcode"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Refproduct"), mySqldr.Item("Refproduct"))
                GridView.SetFocusedRowCellValue(GridView.Columns("ARCardtype"), mySqldr.Item("ARCardtype"))

                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownername"), mySqldr.Item("Vehicle_ownername"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupant"), mySqldr.Item("Vehicle_occupant"))
                GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), mySqldr.Item("Locationcode"))

                ' The reader is closed before CalcAmount and the duplicate prompt, so the modal
                ' message box doesn't wait with an open reader.
                mySqldr.Close()
                CalcAmount()
                If CheckDup(SeekCode, "Vehicle_machineno", GridView) Then
                    If MessageBox.Show(mDupMsg2, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                        ' Answering No blanks sixteen columns, Amount included as 0.0, and
                        ' recomputes the total so TxtTotalall drops this row's amount.
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_machineno"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_regno"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_code"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_part"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brandcode"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brand"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_model"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Refproduct"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("ARCardtype"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownername"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownerreg"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupant"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupantreg"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), "")
                        GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
                        CalcAmount()

                        ' This path leaves the method early, so it must close the connection and
                        ' restore mChkLoop itself. Otherwise every later cell edit would be
                        ' ignored.
                        GridView.Focus()
                        myConn.Close()
                        mChkLoop = True
                        Exit Sub
                    End If
                End If
            Else
                ' The check compares the cell untrimmed, so only an exact "-" keeps an unmatched
                ' row intact. Any other unknown code clears the same sixteen columns as the
                ' duplicate path.
                If GridView.GetFocusedRowCellValue(GridView.Columns("Vehicle_machineno")) <> "-" Then
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_machineno"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_regno"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_code"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_part"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brandcode"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_brand"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_model"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Refproduct"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("ARCardtype"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownername"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_ownerreg"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupant"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Vehicle_occupantreg"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationcode"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Locationdes"), "")
                    GridView.SetFocusedRowCellValue(GridView.Columns("Amount"), 0.0)
                    CalcAmount()
                End If
            End If
            mySqldr.Close()
            myConn.Close()
            mChkLoop = True
        Catch ex As Exception
            ' A failure still re-enables mChkLoop so that later edits trigger lookups again.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
            mChkLoop = True
        End Try
    End Sub
    ''' <summary>
    ''' Rounds to at most two decimals by formatting with group separators and converting the text
    ''' back to Decimal. For example, 1234.567 becomes "1,234.57" and then 1234.57. Any failure in
    ''' the conversion returns 0.
    ''' </summary>
    Function ConV2Unit(ByVal mNumbercon As Decimal)
        Try
            Dim mRetVal As Decimal = 0.0
            mRetVal = Format$(mNumbercon, "#,###,###,###.##")
            Return mRetVal
        Catch ex As Exception
            Return 0.0
        End Try
    End Function
    ''' <summary>
    ''' The handler reacts only while mChkLoop is True. It dispatches on the column's Name, not its
    ''' FieldName. A "-" in either lookup column is skipped after trimming, so no lookup runs.
    ''' </summary>
    Private Sub GridView_CellValueChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles GridView.CellValueChanged
        If mChkLoop = True Then
            If e.Column.Name = "Vehicle_machineno" Then
                Dim SeekCode As String = ""
                SeekCode = e.Value
                If Trim(SeekCode) <> "-" Then
                    ShowVehicle(SeekCode)
                End If
            End If
            If e.Column.Name = "Locationcode" Then
                Dim SeekCode3 As String = ""
                SeekCode3 = e.Value
                If Trim(SeekCode3) <> "-" Then
                    ShowLocationcode(SeekCode3)
                End If
            End If
            If e.Column.Name = "Amount" Then
                CalcAmount()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forces the grid to recompute its footer totals, then copies the Amount column's summary
    ''' value into TxtTotalall. Errors are shown in a message box rather than raised, so callers
    ''' always continue.
    ''' </summary>
    Private Sub CalcAmount()
        Try
            GridView.UpdateTotalSummary()
            TxtTotalall.Value = CDec(Amount.SummaryItem.SummaryValue)
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' KeyPreview is off while the grid has focus, so keystrokes are not first delivered to the
    ''' form. The grid's KeyDown handler below supplies the shortcuts instead, and LostFocus turns
    ''' previewing back on.
    ''' </summary>
    Private Sub GridView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.GotFocus
        Me.KeyPreview = False
    End Sub
    Private Sub GridView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridView.LostFocus
        KeyPreview = True
    End Sub
    ''' <summary>
    ''' F2 saves, F3 deletes, F4 clears, F5 and F6 call PrintData with "P" and "D", F9 closes the
    ''' form, and F12 switches the title's mode. Each key is tested separately, so exactly one
    ''' branch runs per key.
    ''' </summary>
    Private Sub GridView_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyDown
        If e.KeyCode = Keys.F2 Then
            Me.SaveData()
        End If
        If e.KeyCode = Keys.F3 Then
            Me.DeleteData()
        End If
        If e.KeyCode = Keys.F4 Then
            Me.ClearText()
        End If
        If e.KeyCode = Keys.F5 Then
            Me.PrintData("P")
        End If
        If e.KeyCode = Keys.F6 Then
            Me.PrintData("D")
        End If

        If e.KeyCode = Keys.F9 Then
            Me.Close()
        End If

        If e.KeyCode = Keys.F12 Then
            Me.Text = SwitchMode(Me.Text)
        End If

        ' Comparison binds tighter than And, so this reads as Control held together with KeyCode
        ' L. The form name travels to Frm_language through the shared myFormParameterStrA.
        If e.Control And e.KeyCode = Keys.L Then
            If myVersion <> "SS" Then
                myFormParameterStrA = Me.Name
                Dim frm As New Frm_language
                frm.Location = New Point(129, 101)
                frm.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The title is switched to Add mode and mChkrundoc is set before the number is fetched.
    ''' </summary>
    Private Sub BtnRundoc_Click(sender As System.Object, e As System.EventArgs) Handles BtnRundoc.Click
        Me.Text = SetMode(mFormtext, "Add")
        mChkrundoc = "Y"
        Rundoc()
    End Sub
    ''' <summary>
    ''' Does nothing when myRunDoc is "N". Otherwise it sets TxtDocno to the Recvdocref prefix
    ''' followed by RunDigit of Recvdocrun plus one, so a stored run of 41 passes 42. It only reads
    ''' Docno and never writes the counter back.
    ''' </summary>
    Private Sub Rundoc()
        If myRunDoc = "N" Then
            Exit Sub
        End If
        Select Case myDatabasetype
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySqlConnection
                myCmd = New MySqlCommand
        End Select

        Dim mStr As String = ""
        Try
            With myConn
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            mStr = "Select * From Docno"
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = mStr
                .Connection = myConn
                mySqldr = .ExecuteReader
            End With

            mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' An empty Docno table leaves TxtDocno unchanged.
                TxtDocno.Text = mySqldr.Item("Recvdocref") & myModule.RunDigit(mySqldr.Item("Recvdocrun") + 1)
            End If

            mySqldr.Read()
            myConn.Close()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Frm_seekrecv returns the chosen key through the shared myFormParameterStrA, which is also
    ''' written by the Ctrl+L path above.
    ''' </summary>
    Private Sub BtnSeek_Click(sender As System.Object, e As System.EventArgs) Handles BtnSeek.Click
        Dim myfrm As New Frm_seekrecv
        myfrm.Location = New Point(129, 101)
        myfrm.ShowDialog(Me)
        ' VB's Trim turns Nothing into an empty string, so a null result counts as no choice and
        ' ShowRecv is not called.
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowRecv(myFormParameterStrA)
        End If
    End Sub


End Class
