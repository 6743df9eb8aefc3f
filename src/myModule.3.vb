Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient

Partial Module myModule

    ''' <summary>
    ''' Checks and advances a usage counter kept in the first line of the file at myFilepath &amp;
    ''' xFile. The line is decoded by shifting each character down by 13 code points, and the
    ''' counter sits at positions 27-28. If the counter passes myActivatecount, or the file or its
    ''' contents cannot be used, myActivate is set to "Y". Otherwise the same record is written back
    ''' with the counter one higher.
    ''' </summary>
    Public Sub ReadFile(ByVal xFile As String)
        Try
            Dim xan As Integer
            Dim xpath As String
            Dim Arr1, xstring As String
            Dim i, j As Integer
            Dim xf2, xf3, xf4, xf5, xs2, xs4, xSN As String
            Dim xRegis, xNote As String
            Dim xa, xb, xchar As String
            Dim xupdate As String
            i = 0
            Arr1 = ""
            xchar = ""
            xan = 0
            xs2 = ""
            xs4 = "" : xupdate = ""
            xf2 = "" : xf3 = "" : xf4 = "" : xf5 = "" : xSN = ""
            xb = ""
            xRegis = "" : xNote = "" : xstring = ""
            xpath = myFilepath & xFile
            ' When the file is missing, no file is written and the method leaves at once. Setting
            ' myActivate to "Y" here is the same outcome as the catch block and as an exhausted
            ' counter.
            If File.Exists(xpath) = False Then
                myActivate = "Y"
                Exit Sub
            End If              '................ ขั้นตอน read 
            ' Only the first line is kept in Arr1. Later lines raise i but are never parsed, so
            ' the filler written below has no effect on the next read.
            Using s As StreamReader = File.OpenText(xpath)
                Dim line As String
                line = s.ReadLine
                Do While Not line Is Nothing
                    If i = 0 Then
                        Arr1 = line
                    End If
                    i = i + 1
                    line = s.ReadLine
                Loop
                s.Close()             '.......................... close 
            End Using
            ' Each character is decoded by subtracting 13 from its code point, which undoes the
            ' +13 used when writing. For example, 'N' (78) becomes 'A' (65). The fields are re-cut
            ' from the growing string on every pass, so only the values from the last pass count.
            ' If the line is empty, the loop never runs, all fields stay "", and the conversion of
            ' xs2 further down throws into the catch.
            For j = 1 To Arr1.Length
                xchar = Mid(Arr1, j, 1)
                xa = CType(AscW(xchar) - 13, String)
                xstring = xstring & ChrW(CType(xa, Integer))
                xs2 = Mid(xstring, 27, 2)           '....... แปลงแล้ว ดึงตัว แปลความหมาย เอามาบวก 1 และ นำไปเก็บใน position nn 
                xSN = Mid(xstring, 29, 3)
                xf3 = Mid(xstring, 32, 3)
                xf4 = Mid(xstring, 35, 3)
                xf5 = Mid(xstring, 38, 3)
                xf2 = Mid(xstring, 42, 2)               '...... ตัวแปล un = ผิดปกติ 
                xRegis = Mid(xstring, 64, 2)            '......................ok = ผ่าน 
                xNote = Mid(xstring, 18, 4)
                ' mySN ends up as the four serial groups joined with hyphens, for example
                ' "ABC-DEF-GHI-JKL". It is assigned before the status check, so it is set even
                ' when the method leaves early.
                mySN = xSN & "-" & xf3 & "-" & xf4 & "-" & xf5
            Next j
            '...... ขั้น้ี ตัวแปล un = ผิดปกติ ok = ผ่าน 
            If xf2 = "un" Then
                ' Status "un" marks the record as unregistered and starts the main form's close
                ' timer. The file is left untouched.
                myUnregis = "Y"
                ' TimerClose.Interval is set in milliseconds, so 2000 means the timer fires after
                ' two seconds.
                Frm_main.TimerClose.Interval = 2000
                Frm_main.TimerClose.Enabled = True
                Exit Sub
            ElseIf xf2 = "ok" Then
                ' Status "ok" means nothing is counted or rewritten.
                Exit Sub         '................. จบ ๆๆๆๆๆๆ  
            End If
            ' Any other status falls through to counting. A non-numeric counter makes CType throw,
            ' which leads to the catch and myActivate = "Y". For example, "04" becomes 5.
            xan = CType(xs2, Integer) + 1             '.......... นับไปเรื่อยๆ +1 
            ' Once the next count is above the limit, the stored value is pinned at 99 and
            ' reactivation is requested. For example, with myActivatecount = 30 and a stored "30",
            ' xan is 31, so "99" is written.
            If xan > myActivatecount Then               '............. ถ้า มากกว่าที่ตั้งไว้ ให้ activate ใหม่ 
                myActivate = "Y"
                xan = 99
            End If
            ' The counter is padded to two digits so the positions of the later fields stay fixed.
            ' For example, 5 becomes "05" and 12 stays "12".
            If xan < 10 Then
                xs2 = "0" & CType(xan, String)
            Else
                xs2 = CType(xan, String)
            End If
            ' The four serial groups are put back side by side without hyphens. This gives 12
            ' characters when each group is 3 characters long.
            xs4 = xSN & xf3 & xf4 & xf5
            ' The fixed 26-character prefix puts xs2 back at positions 27-28 and xs4 at 29-40. The
            ' hyphen then falls at 41, and the two letters after it fill positions 42-43. Those
            ' letters are neither "un" nor "ok", so the next read counts again.
            xupdate = "ProgrambyPrisarix1999since" & xs2 & xs4 & "-noactivate22062520160907"

            ' Encoding is the reverse of the decode loop above: each character is shifted up by 13
            ' before it is written.
            For j = 1 To xupdate.Length
                xchar = Mid(xupdate, j, 1)
                xa = CType(AscW(xchar) + 13, String)
                xb = xb & Chr(CType(xa, Integer))
            Next j
            ' File.CreateText replaces the whole file. The encoded record becomes line one, which
            ' is the only line ReadFile and ActivateNow parse.
            Using sw As StreamWriter = File.CreateText(xpath)
                sw.WriteLine(xb)
                ' Writes 20 rounds of the same 28 filler lines after the record. The readers skip
                ' every line after the first.
                For j = 0 To 19
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("]" & ChrW(&H7F) & "|t" & ChrW(&H7F) & "nzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FEW€v{pr==>B>E?B?=?==A:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EQ=D")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">LFC€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">LFC€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                Next j
                sw.Close()
            End Using
        Catch
            ' Any failure, including I/O errors and bad numbers, is turned into a request to
            ' reactivate instead of being raised to the caller.
            myActivate = "Y"
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the same first-line record as ReadFile. It then writes the record back with the
    ''' counter forced to "99", whatever its old value or status was, and starts the main form's
    ''' close timer. A missing file sets myActivate to "Y" and returns before the timer is started.
    ''' </summary>
    Public Sub ActivateNow(ByVal xFile As String)
        Try
            Dim xpath As String
            Dim Arr1, xstring As String
            Dim i, j As Integer
            Dim xf2, xf3, xf4, xf5, xs2, xs4, xSN As String
            Dim xRegis, xNote As String
            Dim xa, xb, xchar As String
            Dim xupdate As String
            i = 0
            Arr1 = ""
            xchar = ""
            xs2 = ""
            xs4 = "" : xupdate = ""
            xf2 = "" : xf3 = "" : xf4 = "" : xf5 = "" : xSN = ""
            xb = ""
            xRegis = "" : xNote = "" : xstring = ""
            xpath = myFilepath & xFile
            If File.Exists(xpath) = False Then
                myActivate = "Y"
                Exit Sub
            End If              '................ ขั้นตอน read 
            Using s As StreamReader = File.OpenText(xpath)
                Dim line As String
                line = s.ReadLine
                Do While Not line Is Nothing
                    If i = 0 Then
                        Arr1 = line
                    End If
                    i = i + 1
                    line = s.ReadLine
                Loop
                s.Close()             '.......................... close 
            End Using
            ' This decoding is the same as in ReadFile: a shift down by 13, fields taken by fixed
            ' position, and only the last pass kept. Here the status and counter are read but not
            ' checked.
            For j = 1 To Arr1.Length
                xchar = Mid(Arr1, j, 1)
                xa = CType(AscW(xchar) - 13, String)
                xstring = xstring & ChrW(CType(xa, Integer))
                xs2 = Mid(xstring, 27, 2)
                xSN = Mid(xstring, 29, 3)
                xf3 = Mid(xstring, 32, 3)
                xf4 = Mid(xstring, 35, 3)
                xf5 = Mid(xstring, 38, 3)
                xf2 = Mid(xstring, 42, 2)               '...... ตัวแปล un = ผิดปกติ 
                xRegis = Mid(xstring, 64, 2)            '......................ok = ผ่าน 
                xNote = Mid(xstring, 18, 4)
                mySN = xSN & "-" & xf3 & "-" & xf4 & "-" & xf5
            Next j
            xs4 = xSN & xf3 & xf4 & xf5
            ' The 26-character prefix plus the literal "99" gives the same layout ReadFile writes.
            ' On the next ReadFile call the counter becomes 100, which is above any limit below
            ' 100, so myActivate is set again.
            xupdate = "ProgrambyPrisarix1999since99" & xs4 & "-noactivate22062520160907"
            For j = 1 To xupdate.Length
                xchar = Mid(xupdate, j, 1)
                xa = CType(AscW(xchar) + 13, String)
                xb = xb & Chr(CType(xa, Integer))
            Next j
            ' This overwrites the file with the encoded record followed by the same filler block
            ' ReadFile writes.
            Using sw As StreamWriter = File.CreateText(xpath)
                sw.WriteLine(xb)
                For j = 0 To 19
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("]" & ChrW(&H7F) & "|t" & ChrW(&H7F) & "nzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FEW€v{pr==>B>E?B?=?==A:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EQ=D")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">LFC€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">LFC€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                Next j
                sw.Close()
            End Using
            ' The close timer starts after a successful write and also in the catch block. Either
            ' way, the main form gets its two-second timer.
            Frm_main.TimerClose.Interval = 2000
            Frm_main.TimerClose.Enabled = True
        Catch
            ' On any error, the method both requests reactivation and starts the close timer.
            myActivate = "Y"
            Frm_main.TimerClose.Interval = 2000
            Frm_main.TimerClose.Enabled = True

        End Try
    End Sub
    ''' <summary>
    ''' Returns the current local time as "HH:mm:ss" in 24-hour form. Each part is padded to two
    ''' digits, so 9:05:03 becomes "09:05:03".
    ''' </summary>
    Public Function Timenow() As String
        Dim xh, xm, xs As String
        Dim xNow As Date = Now
        If xNow.Hour < 10 Then
            xh = "0" & CType(xNow.Hour, String)
        Else
            xh = CType(xNow.Hour, String)
        End If
        If xNow.Minute < 10 Then
            xm = "0" & CType(xNow.Minute, String)
        Else
            xm = CType(xNow.Minute, String)
        End If
        If xNow.Second < 10 Then
            xs = "0" & CType(xNow.Second, String)
        Else
            xs = CType(xNow.Second, String)
        End If
        Return xh & ":" & xm & ":" & xs
    End Function
    ''' <summary>
    ''' Returns True when an open form has the given Name, and gives the first such form focus so it
    ''' can be reused. Otherwise it returns False and changes nothing.
    ''' </summary>
    Public Function CheckForm(ByVal FrmName As String) As Boolean
        Dim xCheck As Boolean
        Dim xFrmName As Form

        xCheck = False
        ' The search stops at the first match, so only one form gets focus even if several share
        ' the name.
        For Each xFrmName In My.Application.OpenForms
            If xFrmName.Name = FrmName Then
                xCheck = True
                xFrmName.Focus()
                Exit For
            End If
        Next
        Return xCheck
    End Function
    ''' <summary>
    ''' Looks up the Permission row for the current myUserCode and the given form name. It returns
    ''' the row's Canopen value in upper case, or "Y" when no row exists or the query fails. The
    ''' connection and command objects are built fresh for the provider chosen by myDatabasetype, so
    ''' parameters from an earlier call do not build up.
    ''' </summary>
    Public Function OpenPermission(ByVal FrmNamePermission As String) As String
        ' 0 selects OleDb, 1 selects SqlClient and 2 selects MySQL. Any other value leaves the
        ' previous myConn and myCmd in place.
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
        Dim xSelect, xOpenform As String
        xSelect = ""
        ' "Y" is the default result, so a user with no Permission row can open the form.
        xOpenform = "Y"
        Try
            With myConn
                ' The shared connection is closed first so a new connection string can be set
                ' before it is opened.
                If .State = ConnectionState.Open Then .Close()
                .ConnectionString = myStrConn
                .Open()
            End With
            ' OleDb uses positional "?" markers, so the order in which parameters are added must
            ' match the SQL: Usercode first, then Formname. The other providers bind by the @
            ' names.
            If myDatabasetype = 0 Then
                xSelect = "Select * From Permission Where Usercode=? "
                xSelect = xSelect & "And Formname=?"
            Else
                xSelect = "Select * From Permission Where Usercode=@Usercode "
                xSelect = xSelect & "And Formname=@Formname"
            End If
            ' A Nothing value is replaced with "" so the parameter always carries a value.
            AddPermissionParameter(myCmd, "@Usercode", If(myUserCode, ""))
            AddPermissionParameter(myCmd, "@Formname", If(FrmNamePermission, ""))
            With myCmd
                .CommandType = CommandType.Text
                .CommandText = xSelect
                ' The reader is advanced once before HasRows is checked, so only the first
                ' matching row is used.
                .Connection = myConn : mySqldr = .ExecuteReader()
            End With : mySqldr.Read()
            If mySqldr.HasRows = True Then
                ' Upper-casing makes "y" and "Y" from the table compare the same for callers.
                xOpenform = mySqldr.Item("Canopen").ToString.ToUpper
            End If
            mySqldr.Close()
            myConn.Close()
        Catch Ex As Exception
            ' On failure the error is shown to the user and the default "Y" is still returned.
            MessageBox.Show("ไม่สามารถจัดการข้อมูล เนื่องจาก " & Ex.Message, "Message", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            myConn.Close()
        End Try
        Return xOpenform
    End Function
    ''' <summary>
    ''' Adds a named parameter through the shared IDbCommand interface. This lets one helper serve
    ''' the OleDb, SqlClient and MySQL commands created in OpenPermission. A command that does not
    ''' implement IDbCommand makes the cast throw.
    ''' </summary>
    Private Sub AddPermissionParameter(ByVal xCmd As Object, ByVal xName As String, ByVal xValue As Object)
        Dim xDbCmd As IDbCommand = CType(xCmd, IDbCommand)
        Dim xParam As IDbDataParameter = xDbCmd.CreateParameter()
        xParam.ParameterName = xName
        xParam.Value = xValue
        xDbCmd.Parameters.Add(xParam)
    End Sub
    ''' <summary>
    ''' Formats a date as text for the active database type. Type 0 gives day/month/year, type 1
    ''' gives month/day/year, type 2 gives year-month-day, and any other type gives "".
    ''' </summary>
    Public Function CheckDate(ByVal inputDate As Date) As String
        Dim xDate, xDay, xMonth, xYear As String
        Dim xLong As Integer
        ' The date is formatted as fixed-width "dd/MM/yyyy" so the day, month and year can be cut
        ' by position: 1-2, 4-5 and 7-10.
        xDate = Format(inputDate, "dd/MM/yyyy")
        xDay = Mid(xDate, 1, 2) : xMonth = Mid(xDate, 4, 2) : xYear = Mid(xDate, 7, 4)
        xLong = CType(xYear, Integer)
        ' Years above 2500 are lowered by 543, so 2560 becomes 2017. Years of 2500 or below are
        ' kept as they are.
        If xLong > 2500 Then xLong = xLong - 543
        ' Type 0 returns the year exactly as formatted, without the adjustment. Types 1 and 2 use
        ' the adjusted year.
        If myDatabasetype = 0 Then
            Return xDay & "/" & xMonth & "/" & xYear
        ElseIf myDatabasetype = 1 Then
            ' For example, day 07, month 03 and an adjusted year of 2017 give "03/07/2017" here
            ' and "2017-03-07" for type 2.
            Return xMonth & "/" & xDay & "/" & xLong
        ElseIf myDatabasetype = 2 Then
            Return xLong & "-" & xMonth & "-" & xDay
        Else : Return ""
        End If
    End Function
    ''' <summary>
    ''' Builds a date literal ready to place into SQL text for the active database type. The year
    ''' uses the same above-2500 adjustment as CheckDate, and the month always comes before the day
    ''' except in the year-first type 2 form.
    ''' </summary>
    Public Function SeekDate(ByVal inputDate As Date) As String
        Dim xDate, xDay, xMonth, xYear As String
        Dim xLong As Integer
        xDate = Format(inputDate, "dd/MM/yyyy")
        xDay = Mid(xDate, 1, 2) : xMonth = Mid(xDate, 4, 2) : xYear = Mid(xDate, 7, 4)
        xLong = CType(xYear, Integer)
        If xLong > 2500 Then xLong = xLong - 543
        If myDatabasetype = 0 Then
            ' Type 0 wraps the date in # signs, for example "#03/07/2017#". Unlike CheckDate, type
            ' 0 here uses the adjusted year.
            Return "#" & xMonth & "/" & xDay & "/" & xLong & "#"
        ElseIf myDatabasetype = 1 Then
            Return "'" & xMonth & "/" & xDay & "/" & xLong & "'"
        ElseIf myDatabasetype = 2 Then
            ' Types 1 and 2 wrap the date in single quotes instead. For example, type 2 gives
            ' "'2017-03-07'".
            Return "'" & xLong & "-" & xMonth & "-" & xDay & "'"
        Else : Return ""
        End If
    End Function

End Module
