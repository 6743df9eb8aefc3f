' Loads one receivable card contract, chosen by its contract number, into this form for editing,
' and works against Access, SQL Server or MySQL depending on myDatabasetype. The header row fills
' the text, numeric, date and combo controls through a data reader. The detail installments and
' the security rows then fill two grids through data adapters on the same open connection.
' mChkLoop is set to True only after every step succeeds. The connection is closed on both the
' success and error paths.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class Frm_arcard
    Inherits Form

    Public Sub ShowArcard(ByVal SeekCode As String)
        ' mChkLoop stays False while the controls are being filled and after any exception, and
        ' becomes True only when the whole load completes.
        mChkLoop = False
        ' Only the values 0, 1 and 2 create new objects, so any other value leaves myConn and
        ' myCmd as they were before the call.
        Select Case myDatabasetype'   0=Acess   1=Mssql   2=Mysql
            Case 0
                myConn = New OleDbConnection
                myCmd = New OleDbCommand
            Case 1
                myConn = New SqlConnection
                myCmd = New SqlCommand
            Case 2
                myConn = New MySql.Data.MySqlClient.MySqlConnection
                myCmd = New MySql.Data.MySqlClient.MySqlCommand
        End Select
        Dim myDataset As DataSet
        Dim Strsql As String = ""
        Try
            With myConn
                ' ADO.NET does not allow the connection string to change on an open connection, so
                ' a connection left open by an earlier call is closed first.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .open()
            End With
            Strsql = "Select * From Arcardhead  Where Contractno=@Contractno "
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = Strsql
                .Connection = myConn
                ' OleDb binds parameters by position rather than by name, so this works for Access
                ' as well because the query has a single placeholder.
                .Parameters.AddWithValue("@Contractno", SeekCode)
                mySqldr = .executereader
            End With
            ' Only the first matching row is read. If the contract number matches several header
            ' rows, the rest are ignored. If it matches none, the form is left as it was and both
            ' grids are not touched.
            mySqldr.read()
            If mySqldr.HasRows = True Then
                Me.Text = SetMode(mFormtext, "Edit")
                ' Text columns read a null as an empty string. A DBNull in any other column throws
                ' on assignment, jumps to the Catch, and leaves the form partly filled.
                TxtContractno.Text = mySqldr("Contractno") 'เลขที่สัญญา
                TxtDays.DateTime = mySqldr("Days") 'วันที่สัญญา
                TxtIDCard.Text = mySqldr("IDCard") & "" ' เลขบัตร
                TxtArtitle.Text = mySqldr("Artitle") & "" ' คำนำหน้า
                TxtArname.Text = mySqldr("Arname") & "" ' ชื่อ-นามสกุล
                ComboArtype.Text = mySqldr("Artype") & "" ' ประเภทผู้ร่วม
                ' Codes are stored starting at 1, while combo indexes start at 0. For example, a
                ' Cardstatus of 2 selects index 1.
                ComboCardstatus.SelectedIndex = mySqldr("Cardstatus") - 1 ' สถานะบัตร
                ComboStgroup.SelectedIndex = mySqldr("Stgroup") - 1 'กลุ่มลูกค้า
                TxtRefproduct.Text = mySqldr("Refproduct") & ""
                TxtQuan.Value = mySqldr("Quan") 'จำนวน
                TxtAmount.Value = mySqldr("Amount") 'ยอดขาย
                TxtPrice.Value = mySqldr("Price") 'ราคาสินค้า
                TxtDown.Value = mySqldr("Down") 'เงินดาวน์
                TxtLoan.Value = mySqldr("Loan") 'เงินกู้
                TxtInterestrate.Value = mySqldr("Interestrate") 'ดอกเบี้ย
                ComboInteresttype.SelectedIndex = mySqldr("Interesttype") - 1
                ' ComboInteresttype is set just above because its text decides which offset is
                ' applied to Paymenttype in the checks that follow.
                SetComboPaymenttype()
                ' The first character of the interest type text picks the offset. With "1", a
                ' Paymenttype of 3 selects index 2. With "2" or "3", the same value selects index
                ' 1. With "4", index 0 is selected whatever is stored.
                If Mid(ComboInteresttype.Text, 1, 1) = "1" Then
                    ComboPaymenttype.SelectedIndex = mySqldr("Paymenttype") - 1
                End If
                If Mid(ComboInteresttype.Text, 1, 1) = "2" Then
                    ComboPaymenttype.SelectedIndex = mySqldr("Paymenttype") - 2 'ระยะชำระ จำนวนงวด
                End If
                If Mid(ComboInteresttype.Text, 1, 1) = "3" Then
                    ComboPaymenttype.SelectedIndex = mySqldr("Paymenttype") - 2 'ระยะชำระ จำนวนงวด
                End If
                If Mid(ComboInteresttype.Text, 1, 1) = "4" Then
                    ComboPaymenttype.SelectedIndex = 0 'ระยะชำระ จำนวนงวด
                End If
                TxtPayment.Value = mySqldr("Payment") 'ค่างวด
                TxtInterestcalc.Value = mySqldr("Interestcalc") 'ดอกเบี้ย  
                TxtInteresting.Value = mySqldr("Interesting")
                TxtTotal.Value = mySqldr("Total") ' รวมชำระ
                ComboTaxtype.SelectedIndex = mySqldr("Taxtype") - 1 ' ประเภท VAT
                ComboTaxcalctype.SelectedIndex = mySqldr("Taxcalctype") - 1 'รูปแบบ VAT
                TxtTaxrate.Value = mySqldr("Taxrate") 'อัตรา VAT
                TxtVat.Value = mySqldr("Vat")
                TxtTotalall.Value = mySqldr("Totalall") 'ยอดจัดไฟแนนซ์
                TxtLoan_pay.Value = mySqldr("Loan_pay") 'เงินต้นที่ต้องชำระต่อเดือน
                TxtInterres_pay.Value = mySqldr("Interres_pay") 'ดอกเบี้ยที่ต้องชำระต่อเดือน
                TxtVat_pay.Value = mySqldr("Vat_pay") 'VAT
                TxtPay.Value = mySqldr("Pay") ' รวม  ชำระ
                TxtPayround.Value = mySqldr("Payround") 'ค่างวดปัดเศษ
                TxtPayday.Value = mySqldr("Payday") 'วันที่ชำระในแต่ละงวด
                ComboPaytype.SelectedIndex = mySqldr("Paytype") - 1 ' ประเภทวันชำระ
                TxtPaytypedes.Text = mySqldr("Paytypedes") & "" 'ไม่นำมาทำระบบ
                TxtPersoncode.Text = mySqldr("Personcode") & "" 'พนักงาน
                TxtPersonname.Text = mySqldr("Personname") & "" 'พนักงาน
                TxtZonecode.Text = mySqldr("Zonecode") & "" 'โซน
                TxtZonedes.Text = mySqldr("Zonedes") & "" 'โซน
                TxtSalecode.Text = mySqldr("Salecode") & "" ' พนักงานขายมาทำระบบ
                TxtSaledes.Text = mySqldr("Saledes") & "" 'พนักงานขายมาทำระบบ
                TxtComments.Text = mySqldr("Comments") & "" 'หมายเหตุ
                ' Unlike the other combos, Finetype is used directly as the index, so a stored 0
                ' selects the first item.
                ComboFinetype.SelectedIndex = mySqldr("Finetype") 'ประเภทเบี้ยปรับ
                TxtFirstpayday.DateTime = mySqldr("Firstpayday") 'วันที่ชำระครั้งถัดไป
                ' The reader must be closed before the adapters below use the same connection,
                ' because a connection usually allows only one open reader at a time.
                mySqldr.close() 'ปิดดาต้ารีดเดอร์ 
                ' Rows are ordered by Item so the grid shows the installments in sequence.
                Strsql = "Select * From Arcarddetail  Where Contractno=@Contractno Order by  Item"
                Select Case myDatabasetype   '   0=Acess   1=Mssql   2=Mysql
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(Strsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(Strsql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Strsql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", SeekCode)
                ' Each grid gets its own new DataSet, so rebinding the security grid later does
                ' not replace the detail table.
                myDataset = New DataSet()
                ' Fill leaves an already open connection open, so the next query can reuse it.
                myAdapter.Fill(myDataset, "Arcarddetail")
                GridControlCard.DataSource = myDataset.Tables("Arcarddetail")

                Strsql = "Select * From Arcardsecure  Where Contractno=@Contractno "
                Select Case myDatabasetype   '   0=Acess   1=Mssql   2=Mysql
                    Case 0
                        myAdapter = New OleDbDataAdapter
                        myAdapter.SelectCommand = New OleDbCommand(Strsql, myConn)
                    Case 1
                        myAdapter = New SqlDataAdapter
                        myAdapter.SelectCommand = New SqlCommand(Strsql, myConn)
                    Case 2
                        myAdapter = New MySql.Data.MySqlClient.MySqlDataAdapter
                        myAdapter.SelectCommand = New MySql.Data.MySqlClient.MySqlCommand(Strsql, myConn)
                End Select
                myAdapter.SelectCommand.Parameters.AddWithValue("@Contractno", SeekCode)
                myDataset = New DataSet()
                myAdapter.Fill(myDataset, "Arcardsecure")
                GridControlSecure.DataSource = myDataset.Tables("Arcardsecure")
            End If
            ' When no header row was found, this is the only close of the reader. When a row was
            ' found, the reader was already closed above, and closing it again has no effect.
            mySqldr.close() 'ปิดดาต้ารีดเดอร์ 
            mChkLoop = True
            myConn.Close()
        Catch ex As Exception
            ' The exception text is appended to mErrorMsg and shown. mChkLoop stays False, so the
            ' form may be only partly filled.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            myConn.Close()
        End Try
    End Sub

End Class
