' Reverses a bill's effects inside a transaction the caller supplies. It reads the bill lines for
' one contract and reference, then resets the matching card or credit instalment rows, or the
' service detail rows, to status 'N'. When the bill carried a deposit, it adds the amounts this
' reference cut back onto Depositdetail and then deletes the Depositref links. Every query shares
' myModule's one command, connection and reader, so each reader is closed before the next command
' runs. The Delete toolbar button is wired to CancelData.
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevComponents

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' TrChk is set on every command, so all these updates commit or roll back together. It must
    ''' belong to myModule.myConn. A Nothing contract or reference is sent as an empty string
    ''' through If(x, "").
    ''' </summary>
    Private Sub RecallData(ByVal TrChk As Object, ByVal ChkContractno As String, ByVal ChkRefdoc As String)
        Dim SqlStr As String
        Dim i, j As Integer
        ' These three parallel arrays hold one View_bill row per index i. TmpColno and TmpItemend
        ' give the inclusive item range that the row paid.
        Dim TmpPaytype(100) As String, TmpColno(100) As Integer, TmpItemend(100) As String
        Dim TmpDepositmoney As Decimal = 0

        '########### Recall ################
        SqlStr = "Select * From View_bill Where Contractno=@Contractno And RefNo=@Refno Order By Paytype "
        With myModule.myCmd
            .CommandType = CommandType.Text
            .CommandText = SqlStr
            .Parameters.Clear()
            .Parameters.AddWithValue("@Contractno", If(ChkContractno, ""))
            .Parameters.AddWithValue("@Refno", If(ChkRefdoc, ""))
            .Connection = myModule.myConn
            .Transaction = TrChk
            myModule.mySqldr = .ExecuteReader
        End With
        i = 0
        j = 0
        With myModule.mySqldr
            Do While .Read
                ' When i reaches the upper bound, all three arrays grow together to double that
                ' bound. After 100 rows, i is 100 and each bound becomes 200, so the indexes stay
                ' aligned.
                If i >= UBound(TmpPaytype) Then
                    ReDim Preserve TmpPaytype(UBound(TmpPaytype) * 2)
                    ReDim Preserve TmpColno(UBound(TmpPaytype))
                    ReDim Preserve TmpItemend(UBound(TmpPaytype))
                End If
                TmpPaytype(i) = .Item("Paytype")
                TmpColno(i) = .Item("Item")
                TmpItemend(i) = .Item("Itemend")
                ' This is overwritten on each row, so after the loop it holds the Depositmoney of
                ' the last row read, ordered by Paytype.
                TmpDepositmoney = .Item("Depositmoney")
                i = i + 1
            Loop
            .Close()
        End With
        For j = 0 To i
            ' Paytype "01" marks instalment items. The first combo entry selects Arcarddetail and
            ' any other entry selects Arcreditdetail. Between is inclusive, so Item 3 with Itemend
            ' 5 resets items 3, 4 and 5 and clears their RefNo and Totalday.
            If TmpPaytype(j) = "01" Then
                If Me.ComboCardtype.SelectedIndex = 0 Then
                    SqlStr = "Update Arcarddetail Set Status='N',RefNo='',Totalday=0 "
                    SqlStr = SqlStr & " Where Contractno=@Contractno" & " And "
                    SqlStr = SqlStr & "Item Between  " & TmpColno(j) & " And " & TmpItemend(j) & " "
                    With myModule.myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SqlStr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", If(ChkContractno, ""))
                        .Connection = myModule.myConn
                        .Transaction = TrChk
                        .ExecuteNonQuery()
                    End With
                Else
                    SqlStr = "Update Arcreditdetail Set Status='N',RefNo='',Totalday=0 "
                    SqlStr = SqlStr & " Where Contractno=@Contractno" & " And "
                    SqlStr = SqlStr & "Item Between  " & TmpColno(j) & " And " & TmpItemend(j) & " "
                    With myModule.myCmd
                        .CommandType = CommandType.Text
                        .CommandText = SqlStr
                        .Parameters.Clear()
                        .Parameters.AddWithValue("@Contractno", If(ChkContractno, ""))
                        .Connection = myModule.myConn
                        .Transaction = TrChk
                        .ExecuteNonQuery()
                    End With
                End If
            End If
            ' Paytype "10" resets every Servicedetail row under this contract's Servicehead
            ' documents that carries this reference, whatever the item range. Repeating it for
            ' several "10" rows leaves the same result.
            If TmpPaytype(j) = "10" Then
                SqlStr = "Update Servicedetail Set Status='N' "
                SqlStr = SqlStr & " Where Docno in (Select Docno From Servicehead Where Contractno=@Contractno) And Refno=@Refno"
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", If(ChkContractno, ""))
                    .Parameters.AddWithValue("@Refno", If(ChkRefdoc, ""))
                    .Connection = myModule.myConn
                    .Transaction = TrChk
                    .ExecuteNonQuery()
                End With
            End If
        Next
        '########################################

        If TmpDepositmoney > 0 Then
            ' Depositref lists each Depositdetail item this reference cut and how much (Itemcut).
            ' Those amounts are restored below.
            SqlStr = "Select * From Depositref Where Contractno=@Contractno And RefNo=@Refno "
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Contractno", If(ChkContractno, ""))
                .Parameters.AddWithValue("@Refno", If(ChkRefdoc, ""))
                .Connection = myModule.myConn
                .Transaction = TrChk
                myModule.mySqldr = .ExecuteReader
            End With
            i = 0
            j = 0
            ' Each index pairs a Depositdetail item with the amount this reference cut from it.
            Dim TmpItemref(100) As Integer
            Dim TmpCutDepositRef(100) As Decimal
            With myModule.mySqldr
                Do While .Read
                    TmpItemref(i) = .Item("Item")
                    TmpCutDepositRef(i) = .Item("Itemcut")
                    i = i + 1
                Loop
                .Close()
            End With
            Dim TotalDepositAmt, TmpDepositAmt, TmpCutDepositAmt, TmpDepositRemainAmt As Decimal
            Dim TmpDepositSta As String = ""
            For j = 0 To i - 1
                SqlStr = "Select * From Depositdetail Where Contractno=@Contractno And Item=" & TmpItemref(j) & " "
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", If(ChkContractno, ""))
                    .Connection = myModule.myConn
                    .Transaction = TrChk
                    myModule.mySqldr = .ExecuteReader
                End With
                ' Only the first matching Depositdetail row is read. Deposit and Cutdeposit are
                ' taken only when they are not DBNull.
                myModule.mySqldr.Read()
                With myModule.mySqldr
                    If .HasRows = True Then
                        If Not IsDBNull(myModule.mySqldr.Item("Deposit")) Then TotalDepositAmt = myModule.mySqldr.Item("Deposit")
                        If Not IsDBNull(myModule.mySqldr.Item("Cutdeposit")) Then TmpCutDepositAmt = myModule.mySqldr.Item("Cutdeposit")
                    End If
                End With
                myModule.mySqldr.Close()
                ' The cut from this reference is taken off the cumulative cut, and the remainder
                ' is recomputed. With Deposit 1000, Cutdeposit 600 and Itemcut 200, the cut
                ' becomes 400 and the remainder 600.
                TmpCutDepositAmt = TmpCutDepositAmt - TmpCutDepositRef(j)
                TmpDepositRemainAmt = TotalDepositAmt - TmpCutDepositAmt
                ' A positive remainder gives Status 'N'. Zero or less gives 'Y'. For example,
                ' Deposit 500, Cutdeposit 500 and Itemcut 0 leave 0, which is 'Y'.
                If TmpDepositRemainAmt > 0 Then TmpDepositSta = "N" Else TmpDepositSta = "Y"
                SqlStr = "Update Depositdetail Set Cutdeposit=" & TmpCutDepositAmt & ",Depositremain=" & TmpDepositRemainAmt & ",Status='" & TmpDepositSta & "' Where Contractno=@Contractno" & " And Item=" & TmpItemref(j) & " "
                With myModule.myCmd
                    .CommandType = CommandType.Text
                    .CommandText = SqlStr
                    .Parameters.Clear()
                    .Parameters.AddWithValue("@Contractno", If(ChkContractno, ""))
                    .Connection = myModule.myConn
                    .Transaction = TrChk
                    .ExecuteNonQuery()
                End With
            Next
            ' This runs after every item is restored. It removes the links that drove the
            ' restoration, so a later recall of the same reference finds no deposit cuts to
            ' reverse.
            SqlStr = "Delete From Depositref Where Refno=@Refno And Contractno=@Contractno"
            With myModule.myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Parameters.Clear()
                .Parameters.AddWithValue("@Refno", If(ChkRefdoc, ""))
                .Parameters.AddWithValue("@Contractno", If(ChkContractno, ""))
                .Connection = myModule.myConn
                .Transaction = TrChk
                .ExecuteNonQuery()
            End With
        End If

    End Sub

    ''' <summary>
    ''' The Delete toolbar button delegates entirely to CancelData.
    ''' </summary>
    Private Sub ToolStripDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDel.Click
        CancelData()
    End Sub

End Class
