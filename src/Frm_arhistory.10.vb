' Runs a customer history form: it looks up card types, fills identity fields from a smart card
' reader, loads and shrinks a photo, and shows the customer's location on a map. Photo loading has
' two entry points, the file dialog and the reader's image file, and both leave the picture in
' Picture and the bytes to store in mByte. The smart card path runs in order: BtnSmartCard starts
' the external reader and a timer, and the timer tick reads Id.txt, loads the photo and calls
' ShowArhistory. Database access goes through the shared myConn, myCmd and mySqldr, which
' ShowCardtype recreates on each call to match myDatabasetype.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.IO.File
Imports System.Drawing.Drawing2D
Partial Public Class Frm_arhistory
    Inherits System.Windows.Forms.Form

#Region "Open Forms"
    'Form for Click  
    Private Sub BtnSeekCardtype_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekCardtype.Click
        ' Opens the card type picker as a modal dialog at a fixed screen spot; afterwards the
        ' shared myFormParameterStrA is read, and a non-blank value is looked up so both code and
        ' description boxes are filled.
        Dim f As New Frm_seekcardtype
        f.Location = New Point(129, 101)
        f.ShowDialog(Me)
        f.Dispose()
        If Trim(myFormParameterStrA).Length > 0 Then
            ShowCardtype(myFormParameterStrA)
        End If
        TxtCardtype.Focus()
    End Sub
    'Form for Leave  
    Private Sub TxtCardtype_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCardtype.Leave
        ' Typing a code by hand and tabbing away runs the same lookup, so the description follows
        ' the code whichever way it was entered.
        If TxtCardtype.Text.Length > 0 Then
            ShowCardtype(TxtCardtype.Text)
        End If
    End Sub
#End Region

#Region "Show Data in Textbox"
    ''' <summary>
    ''' Looks up one card type and copies its code and description into the form. A blank code
    ''' returns before any connection is made. When no row matches, both boxes keep whatever text
    ''' they already held.
    ''' </summary>
    Private Sub ShowCardtype(ByVal SeekCode As String)
        If SeekCode.Length = 0 Then Exit Sub
        ' Picks the provider by myDatabasetype: 0 is OleDb, 1 is SQL Server, 2 is MySQL. The
        ' shared connection and command are replaced with new objects each call, so parameters
        ' from an earlier lookup are not carried over.
        Select Case myDatabasetype
            Case 0 : myConn = New OleDbConnection : myCmd = New OleDbCommand
            Case 1 : myConn = New SqlConnection : myCmd = New SqlCommand
            Case 2 : myConn = New MySqlConnection : myCmd = New MySqlCommand
        End Select
        Dim SqlStr As String = ""
        Try
            With myConn
                ' A new connection starts closed, so this only matters when the connection object
                ' is reused; the connection string must be set while closed.
                If .State = ConnectionState.Open Then
                    .Close()
                End If
                .ConnectionString = myStrConn
                .Open()
            End With
            'SQL Command
            SqlStr = "Select * From Cardtype " _
                    & "Where Cardtype=" & If(myDatabasetype = 0, "?", "@Cardtype") & " "

            ' OleDb binds parameters by position to the "?" marker and ignores the name, while the
            ' other two providers match the name "@Cardtype", so one AddWithValue call serves all
            ' three.
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = SqlStr
                .Parameters.AddWithValue("@Cardtype", SeekCode)
                .Connection = myConn
                mySqldr = .ExecuteReader
                'Check record
                mySqldr.Read()
                ' Only the first matching row is read; the stored Cardtype value replaces the
                ' typed text, so the box shows the code as it is held in the table.
                If mySqldr.HasRows = True Then
                    TxtCardtype.Text = mySqldr.Item("Cardtype")
                    TxtCarddes.Text = mySqldr.Item("Carddes")
                End If
            End With
            'Close Connection
            mySqldr.Close()
            myConn.Close()
        Catch ex As Exception
            ' On any failure the error is shown and the reader and connection are closed, so the
            ' next lookup starts from a closed connection.
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            If mySqldr IsNot Nothing AndAlso Not mySqldr.IsClosed Then mySqldr.Close()
            myConn.Close()
        End Try
    End Sub
#End Region

#Region "Copy Address to Other Address"
    'Copy Address owner card to Address raw Home
    Private Sub BtnCopy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopy1.Click
        ' Copies both lines of the card address into the home address boxes; BtnCopy2 does the
        ' same for the workplace boxes.
        TxtAraddr1_raw.Text = TxtAraddr.Text
        TxtAraddr2_raw.Text = TxtAraddr2.Text
    End Sub
    'Copy Address owner card to Address working Place
    Private Sub BtnCopy2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopy2.Click
        TxtAraddr1_office.Text = TxtAraddr.Text
        TxtAraddr2_office.Text = TxtAraddr2.Text
    End Sub
#End Region

#Region "Clear Picture"
    ''' <summary>
    ''' Disposes the current image before dropping the reference, so its memory is released now
    ''' rather than when the garbage collector runs.
    ''' </summary>
    Private Sub ClearPicture()
        'Clear Picture
        If Not (Picture.Image Is Nothing) Then
            Picture.Image.Dispose()
            Picture.Image = Nothing
        End If
    End Sub
#End Region

    Private Sub ToolStripExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExit.Click
        Close()
    End Sub

#Region "Calculate Value"
    Private Sub TxtArsalary_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArsalary.Leave
        ' Total income is recomputed when either salary or other income loses focus, so it always
        ' reflects the sum of the two current values.
        TxtTotalincome.Value = TxtArsalary.Value + TxtArincome.Value
    End Sub

    Private Sub TxtArincome_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArincome.Leave
        TxtTotalincome.Value = TxtArsalary.Value + TxtArincome.Value
    End Sub
#End Region

#Region "Calculate Age"
    ''' <summary>
    ''' Example: for someone born in June and checked in March, DateDiff gives 24 year boundaries;
    ''' adding 24 years to the birth date lands after today, so 1 is taken off and the age is 23.
    ''' </summary>
    Private Sub TxtArbirthday_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtArbirthday.Leave
        ' DateDiff with "yyyy" counts calendar-year boundaries crossed, so one year is taken off
        ' when this year's birthday has not come yet.
        TxtArage.Value = DateDiff("yyyy", TxtArbirthday.DateTime, Now.Date) - If(TxtArbirthday.DateTime.Date.AddYears(CInt(DateDiff("yyyy", TxtArbirthday.DateTime, Now.Date))) > Now.Date, 1, 0)
    End Sub
#End Region

#Region "Copy NationID to TaxID"
    Private Sub BtnCopy3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCopy3.Click
        TxtArtaxid.Text = TxtIDCard.Text
    End Sub
#End Region

#Region "Open Web Browsers Google Map"
    Private Sub BtnSeekMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSeekMap.Click
        Seekmap()
    End Sub

    ''' <summary>
    ''' Shows the embedded browser and sends it to a map. With both coordinates set the query is
    ''' "latitude,longitude", and when a name is present it is escaped and added in parentheses as
    ''' the pin label. Without coordinates it opens the Thai map site when myLanguage is "TH", and
    ''' the general map site otherwise.
    ''' </summary>
    Private Sub Seekmap()
        WebBrowser.ScriptErrorsSuppressed = True
        WebBrowser.Visible = True
        Dim drsURL As String = ""
        ' Both coordinates must be non-blank; a single coordinate is treated as none and falls
        ' back to the plain map page.
        If Trim(TxtLatitude.Text).Length > 0 And Trim(TxtLongitude.Text).Length > 0 Then
            If Trim(TxtArname.Text).Length > 0 Then
                drsURL = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & "(" & Uri.EscapeDataString(TxtArname.Text) & ")"
            Else
                drsURL = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & ""
            End If
        Else
            If myLanguage = "TH" Then
                drsURL = "https://www.google.co.th/maps"
            Else
                drsURL = "http://maps.google.com"
            End If
        End If
        Try
            WebBrowser.ScriptErrorsSuppressed = True
            WebBrowser.Navigate(drsURL)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region

#Region "HandleButton click"
    ''' <summary>
    ''' Lets the user pick a photo and loads it. A file over 153600 bytes (150 × 1024) prompts for
    ''' an automatic shrink. OK shrinks the photo and stores it as BMP bytes in mByte. Cancel keeps
    ''' the full image and stores the raw file bytes.
    ''' </summary>
    Private Sub BtnOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpenFile.Click
        OpenFileDialog.Filter = "Jpg files (*.jpg)|*.jpg|BitStp files(*.bmp)|*.bmp|Gif files(*.gif)|*.gif|All files (*.*)|*.*"
        OpenFileDialog.FilterIndex = 1
        If OpenFileDialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            mPathfile = OpenFileDialog.FileName
            If mPathfile.Length > 0 Then
                ' The old image is disposed before the new one is read, whichever branch follows.
                ClearPicture()
                'อ่านไฟล์ทั้งหมดมาเก็บไว้ 
                Dim barrdata() As Byte = ReadAllBytes(mPathfile)
                If barrdata.Length > 153600 Then
                    Dim mErrorTxt As String = "Picture file is too big click ok for resize image ?"
                    If myLanguage = "TH" Then
                        mErrorTxt = "แฟ้มรูปภาพมีขนาดใหญ่ ต้องการให้โปรแกรมลดขนาดโดยอัตโนมัติ ?"
                    End If
                    If MessageBox.Show(mErrorTxt, "Message", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        AutosizeImage(mPathfile, Picture, PictureBoxSizeMode.CenterImage)
                    Else
                        Picture.Image = Image.FromFile(mPathfile)
                        If Trim(mPathfile).Length > 0 Then mByte = ReadAllBytes(mPathfile)
                    End If
                Else
                    Picture.Image = Image.FromFile(mPathfile)
                    If Trim(mPathfile).Length > 0 Then mByte = ReadAllBytes(mPathfile)
                End If
            End If
        End If
        ' Clearing FileName makes the dialog open with an empty name box next time.
        OpenFileDialog.FileName = ""
    End Sub

    Private Sub BtnClearImg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClearImg.Click
        'Clear Picture
        If Picture.Image Is Nothing Then Exit Sub
        ' Nothing happens when there is no picture, or when the user answers No; otherwise the
        ' image is disposed and the path forgotten.
        If MessageBox.Show(mDeletePicture, "Message", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ClearPicture()
        mPathfile = ""
    End Sub
#End Region

#Region "Reduce size image smaller upload file size"
    ''' <summary>
    ''' Fits an image inside a 235 × 192 box, keeping its shape, and puts the result in picBox and
    ''' its BMP bytes in mByte. Each side is divided by the box side, and the larger ratio becomes
    ''' the scale factor. Example: 940 × 576 gives ratios 4 and 3, factor 4, result 235 × 144. An
    ''' image already within the box is redrawn at its own size. Any error is shown as a message box
    ''' with the full exception text.
    ''' </summary>
    Private Sub AutosizeImage(ByVal ImagePath As String, ByVal picBox As PictureBox, Optional ByVal pSizeMode As PictureBoxSizeMode = PictureBoxSizeMode.CenterImage)
        Try
            Dim ImageFromFile As Bitmap
            Dim ImageHeight As Double
            Dim ImageWidth As Double
            Dim imageScaleFactor As Double
            Dim NewImageName As Bitmap

            picBox.Image = Nothing
            picBox.SizeMode = pSizeMode
            'Open image file
            If IO.File.Exists(ImagePath) = True Then
                ImageFromFile = Bitmap.FromFile(ImagePath)
                'calculate scale factor 
                ImageWidth = ImageFromFile.Width / 235
                ImageHeight = ImageFromFile.Height / 192
                ' Scaling happens only when a side exceeds the box; a ratio of exactly 1 or below
                ' on both sides takes the copy branch.
                If ImageWidth > 1 Or ImageHeight > 1 Then
                    If ImageWidth > ImageHeight Then
                        imageScaleFactor = ImageWidth
                    Else
                        imageScaleFactor = ImageHeight
                    End If
                    'Create new image with best size and scale factor 
                    NewImageName = New Bitmap(CInt(ImageFromFile.Width / imageScaleFactor), CInt(ImageFromFile.Height / imageScaleFactor))
                    'Set the new resolution 
                    NewImageName.SetResolution(ImageFromFile.HorizontalResolution, ImageFromFile.VerticalResolution)
                    'Draw a new image 
                    Dim objectGraphics As Graphics = Graphics.FromImage(NewImageName)
                    'Set the smoothing mode
                    objectGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    'Draw a new image from the old one 
                    objectGraphics.DrawImage(ImageFromFile, New Rectangle(0, 0, CInt(ImageFromFile.Width / imageScaleFactor), CInt(ImageFromFile.Height / imageScaleFactor)), 0, 0, ImageFromFile.Width, ImageFromFile.Height, GraphicsUnit.Pixel)
                    'Dispose from the object 
                    objectGraphics.Dispose()
                Else
                    'Create new image
                    NewImageName = New Bitmap(ImageFromFile.Width, ImageFromFile.Height)
                    'Set the resolution
                    NewImageName.SetResolution(ImageFromFile.HorizontalResolution, ImageFromFile.VerticalResolution)
                    'Draw a new image 
                    Dim objectGraphics As Graphics = Graphics.FromImage(NewImageName)
                    'Set the smoothing mode
                    objectGraphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                    'Draw a new image 
                    objectGraphics.DrawImage(ImageFromFile, New Rectangle(0, 0, ImageFromFile.Width, ImageFromFile.Height), 0, 0, ImageFromFile.Width, ImageFromFile.Height, GraphicsUnit.Pixel)
                    'Dispose from the object
                    objectGraphics.Dispose()
                End If
                ' The source bitmap is disposed only after it has been drawn, and only the new
                ' bitmap is handed to the picture box, so the source file is no longer held open.
                ImageFromFile.Dispose()
                'Set picture to the picturebox
                picBox.Image = NewImageName
                ''-------------------------------------------------------
                '#แปลงรูปภาพให้เป็น ไบต์ เพื่อนำไปเก็บลงฐานข้อมูล
                ''-------------------------------------------------------
                Dim barrdata() As Byte
                Dim ms As New System.IO.MemoryStream
                ' The stored bytes are BMP-encoded whatever the source format was, so mByte from
                ' this path differs in format from the raw bytes stored elsewhere.
                NewImageName.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
                barrdata = ms.ToArray
                mByte = barrdata
                ms.Flush()
                ms.Dispose()
            Else
                ' A path that does not exist leaves the box empty and mByte unchanged.
                picBox.Image = Nothing
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Smart Card Reader"
    'Open the Smartcard reader Program
    Private Sub BtnSmartCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSmartCard.Click
        ' Starts the external card reader program from the startup folder and arms TimerSmartcard
        ' with mySmartcardTime, giving the reader time to write Id.txt before it is read.
        Try
            If Trim(TxtArtaxid.Text).Length > 0 Then
                ' If the tax ID already equals the first field last written to Id.txt, that card
                ' is already loaded, and the reader is not started again.
                If Trim(TxtArtaxid.Text) = CheckLastNantionIDText() Then Exit Sub
            End If
            Picture.Image = Nothing
            Dim DirSystem As String = Application.StartupPath & "\Prisarix Smart Card Reader.exe"
            Dim X As Process = Process.Start(DirSystem)
            TimerSmartcard.Interval = mySmartcardTime
            TimerSmartcard.Enabled = True
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the trimmed first comma field of the first line of Id.txt, or an empty string when
    ''' that field is "Error". The file is opened before the Try, so a missing Id.txt raises to the
    ''' caller, and BtnSmartCard's handler shows it.
    ''' </summary>
    Private Function CheckLastNantionIDText() As String
        Dim mText As String = ""
        Dim filePath As String = Application.StartupPath & "\Id.txt"
        Dim objReader As StreamReader = File.OpenText(filePath)
        Try
            Dim strText As String = objReader.ReadLine
            Dim text_brr() As String = Split(strText, ",")
            Dim mReadText As String = Trim(text_brr(0))
            If mReadText <> "Error" Then
                mText = mReadText
            End If
            objReader.Close()
        Finally
            If Not (objReader Is Nothing) Then
                objReader.Dispose()
            End If
        End Try
        Return Trim(mText)
    End Function

    ''' <summary>
    ''' The timer is disabled first, so each button press gives exactly one read. A read failure is
    ''' reported and stops here. Otherwise, when a tax ID was filled, the photo and history are
    ''' loaded for it.
    ''' </summary>
    Private Sub TimerSmartcard_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSmartcard.Tick
        TimerSmartcard.Enabled = False
        Try
            ReadTextNationID()
        Catch ex As Exception
            MessageBox.Show(mErrorMsg & ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        If Trim(TxtArtaxid.Text).Length > 0 Then
            OpenImageNationIDFile()
            'Show arhistory
            ShowArhistory(TxtIDCard.Text)
        End If
    End Sub

    ''' <summary>
    ''' Parses the first line of Id.txt as comma fields. Fields 0 to 3 give the ID (used for both ID
    ''' card and tax ID), title, and first and last name joined by a space. Fields 7 and 10 give the
    ''' birth and expiry dates, 11 and 12 the address lines, and 8 the sex code. The line must have
    ''' at least 13 fields; a shorter one throws and is reported by the timer handler.
    ''' </summary>
    Private Sub ReadTextNationID()
        Dim filePath As String = Application.StartupPath & "\Id.txt"
        Dim objReader As StreamReader = File.OpenText(filePath)
        Try
            Dim strText As String = objReader.ReadLine
            Dim text_brr() As String = Split(strText, ",")
            Dim mReadText As String = Trim(text_brr(0))

            If mReadText <> "Error" Then
                TxtIDCard.Text = Trim(text_brr(0))
                TxtArtaxid.Text = Trim(text_brr(0))
                TxtArtitle.Text = Trim(text_brr(1))
                TxtArname.Text = Trim(text_brr(2)) & " " & Trim(text_brr(3))
                TxtArbirthday.DateTime = Trim(text_brr(7))
                TxtCardexp.DateTime = Trim(text_brr(10))
                TxtAraddr1_raw.Text = Trim(text_brr(11))
                TxtAraddr2_raw.Text = Trim(text_brr(12))
                ' The same two address lines fill both the home and card address boxes.
                TxtAraddr.Text = Trim(text_brr(11))
                TxtAraddr2.Text = Trim(text_brr(12))
                ' The age handler is called directly because setting the date in code does not
                ' move focus, so the age would otherwise stay stale.
                TxtArbirthday_Leave(TxtArbirthday, EventArgs.Empty)

                ' The sex field is a 1-based code, while the combo index is 0-based; a code of 1
                ' selects index 0. The string converts implicitly, so a non-numeric field throws.
                Dim sex_id As Integer = Trim(text_brr(8))
                sex_id -= 1
                ComboArsex.SelectedIndex = Int(sex_id)
            Else
                ' On an "Error" line the identity, name, address, birth date, age and expiry
                ' fields are cleared.
                TxtIDCard.Text = ""
                TxtArtaxid.Text = ""
                TxtArtitle.Text = ""
                TxtArname.Text = ""
                TxtAraddr1_raw.Text = ""
                TxtAraddr2_raw.Text = ""
                TxtAraddr.Text = ""
                TxtAraddr2.Text = ""
                TxtArbirthday.DateTime = Date.Now
                TxtCardexp.DateTime = Date.Now
                TxtArage.Value = 0
                ComboArsex.SelectedIndex = 0
            End If

            objReader.Close()
        Finally
            If Not (objReader Is Nothing) Then
                objReader.Dispose()
            End If
        End Try

    End Sub

    'Open Picture file from program smartcard reader
    Private Sub OpenImageNationIDFile()
        Try
            ' The reader saves the photo as "Img" plus the ID with a .jpg extension in the startup
            ' folder, so the tax ID must already be filled before this runs.
            mPathfile = IO.Path.Combine(Application.StartupPath, "Img" & Trim(TxtArtaxid.Text) & ".jpg")
            If mPathfile.Length > 0 Then 'เป็นที่อยู่แฟ้มหรือไม่
                Dim barrdata() As Byte = ReadAllBytes(mPathfile) 'อ่านไฟล์ทั้งหมดมาเก็บไว้
                Dim mErrorTxt As String = "Picture file is too big click ok for resize image ?"
                If myLanguage = "TH" Then
                    mErrorTxt = "แฟ้มรูปภาพมีขนาดใหญ่ ต้องการให้โปรแกรมลดขนาดโดยอัตโนมัติ ?"
                End If
                ' Same size rule and prompt as the file dialog path, with 153600 bytes as the
                ' limit for offering a shrink.
                If barrdata.Length > 153600 Then
                    If MessageBox.Show(mErrorTxt, "Message", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.OK Then
                        AutosizeImage(mPathfile, Picture, PictureBoxSizeMode.CenterImage)
                    Else
                        Picture.Image = Image.FromFile(mPathfile)
                        If Trim(mPathfile).Length > 0 Then mByte = ReadAllBytes(mPathfile)
                    End If
                Else
                    Picture.Image = Image.FromFile(mPathfile)
                    If Trim(mPathfile).Length > 0 Then mByte = ReadAllBytes(mPathfile)
                End If
            End If
        Catch
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Builds the same map address as Seekmap, but hides the embedded browser and hands the address
    ''' to the system's default browser. Here the name label goes in without escaping.
    ''' </summary>
    Private Sub BtnOpenWeb_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnOpenWeb.Click
        WebBrowser.ScriptErrorsSuppressed = True
        WebBrowser.Visible = False
        Dim drsURL As String = ""
        If Trim(TxtLatitude.Text).Length > 0 And Trim(TxtLongitude.Text).Length > 0 Then
            If Trim(TxtArname.Text).Length > 0 Then
                drsURL = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & "(" & TxtArname.Text & ")"
            Else
                drsURL = "http://maps.google.com/maps?q=" & TxtLatitude.Text & "," & TxtLongitude.Text & ""
            End If
        Else
            If myLanguage = "TH" Then
                drsURL = "https://www.google.co.th/maps"
            Else
                drsURL = "http://maps.google.com"
            End If
        End If
        Try
            System.Diagnostics.Process.Start(drsURL)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub GridViewCard_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView.DoubleClick
        ' The Cardtype column of the focused row picks the detail form: 1 opens the card form, 2
        ' the credit form, 3 the loan card form. Any other value does nothing.
        If GridView.GetRowCellValue(GridView.FocusedRowHandle, GridView.Columns("Cardtype")) = 1 Then
            'Open Permission
            If OpenPermission("Frm_arcard") = "Y" Then
                'Check Already Form 
                If CheckForm("Frm_arcard") = False Then
                    ' A form opens only when OpenPermission returns "Y" and CheckForm returns
                    ' False. It is shown as an MDI child of Frm_main before its contract number is
                    ' loaded into it.
                    Dim f = New Frm_arcard
                    f.MdiParent = Frm_main
                    f.Show()
                    f.ShowArcard(GridView.GetRowCellValue(GridView.FocusedRowHandle, GridView.Columns("Contractno")))
                End If
            End If
        ElseIf GridView.GetRowCellValue(GridView.FocusedRowHandle, GridView.Columns("Cardtype")) = 2 Then
            'Open Permission
            If OpenPermission("Frm_arcredit") = "Y" Then
                'Check Already Form 
                If CheckForm("Frm_arcredit") = False Then
                    Dim f = New Frm_arcredit
                    f.MdiParent = Frm_main
                    f.Show()
                    f.ShowArcredit(GridView.GetRowCellValue(GridView.FocusedRowHandle, GridView.Columns("Contractno")))
                End If
            End If
        ElseIf GridView.GetRowCellValue(GridView.FocusedRowHandle, GridView.Columns("Cardtype")) = 3 Then
            'Open Permission
            If OpenPermission("Frm_loancard") = "Y" Then
                'Check Already Form 
                If CheckForm("Frm_loancard") = False Then
                    Dim f = New Frm_loancard
                    f.MdiParent = Frm_main
                    f.Show()
                    f.ShowLoancard(GridView.GetRowCellValue(GridView.FocusedRowHandle, GridView.Columns("Contractno")))
                End If
            End If
        End If
    End Sub
End Class
