Imports DevExpress.XtraEditors
Imports System.IO
Partial Module myModule
    ''' <summary>
    ''' Writes the record file xFile and four companion files into myFilepath, but only when xFile
    ''' does not exist yet. Every file gets the same encoded first line followed by fixed filler
    ''' lines. The method returns early without touching myActivate when the file already exists.
    ''' </summary>
    Public Sub CreateFile(ByVal xFile As String)
        ' Every step below runs inside this one Try, and no exception is rethrown. A caller
        ' therefore never sees a failure directly. The only signal is that myActivate is set in
        ' the Catch. Any files written before the failure stay on disk.
        Try
            ' myFilepath is joined to the file name with no separator, so it must already end with
            ' a path separator. If myFilepath is Nothing, CreateDirectory throws, and the catch
            ' sets myActivate to "Y".
            Dim myFileFullpath As String = myFilepath & xFile
            ' The folder is created before any file is written, so a missing data folder does not
            ' cause the catch branch.
            If Not Directory.Exists(myFilepath) Then
                ' CreateDirectory also creates any missing parent folders in the path. If it
                ' fails, for example because access is denied or the path is malformed, control
                ' jumps straight to the Catch and no file is written.
                Directory.CreateDirectory(myFilepath)
            End If
            ' Only the primary file is checked. If it is missing, all four companion files are
            ' rewritten even if they already exist, because File.CreateText overwrites.
            If File.Exists(myFileFullpath) Then
                ' The check comes before the key is built. A primary file that already exists
                ' therefore keeps the time-stamped first line it was given when it was first
                ' written, and later calls never refresh it. Deleting that one file is what makes
                ' the next call write all five files again with a new time.
                Return
            End If
            ' Starts empty and grows by one character per pass of the loop below.
            Dim myactivasi As String = ""
            ' All of these are String. d1 to d4 receive Integer values from Now, and d6 receives
            ' an Integer sum, so each of them relies on implicit conversion between Integer and
            ' String. d6 is turned back into a number when it is passed to Chr.
            Dim d1, d2, blankchar, charputing, d3, d4, d5, d6 As String
            ' myKey, yearya and yearyi hold only digit text. They are joined into the fixed-width
            ' key below, so each must have exactly the width the key layout expects.
            Dim myKey, yearya, yearyi As String
            ' Now.Year is turned into a string before Mid runs, so this takes the first two digits
            ' of the year. It assumes a four-digit year.
            yearya = Mid(Now.Year, 1, 2)
            ' This is the companion of yearya: it takes characters 3 and 4 of the year, so 2024
            ' gives "24". Now is read again on every line of this block. A call made exactly as
            ' the minute, hour, day or year rolls over can mix parts from two different moments.
            yearyi = Mid(Now.Year, 3, 2)
            ' Day, month, hour and minute are zero-padded to two digits, so each part of the key
            ' always has a fixed width and position. Without the padding, 9:05 would shift every
            ' later digit.
            If Now.Day < 10 Then d1 = "0" & Now.Day Else d1 = Now.Day
            ' Months 1 to 9 become "01" to "09". Months 10 to 12 are already two digits and are
            ' stored unchanged.
            If Now.Month < 10 Then d2 = "0" & Now.Month Else d2 = Now.Month
            ' Now.Hour is on the 24-hour clock, 0 to 23. Midnight therefore becomes "00", and
            ' afternoon hours such as 15 are stored as "15", not "03".
            If Now.Hour < 10 Then d3 = "0" & Now.Hour Else d3 = Now.Hour
            ' Minutes run from 0 to 59, so a minute of 0 becomes "00". Seconds are never read, so
            ' two calls within the same minute produce the same key.
            If Now.Minute < 10 Then d4 = "0" & Now.Minute Else d4 = Now.Minute
            ' The key is 12 digits in the order hour, last two year digits, day, first two year
            ' digits, minute, month. For example, 7 March 2024 at 09:05 gives "09" & "24" & "07" &
            ' "20" & "05" & "03" = "092407200503". Any reader of this file must split it in that
            ' same order.
            myKey = Trim(d3 & yearyi & d1 & yearya & d4 & d2)
            ' Taking four 3-character slices and joining them again gives back the same 12
            ' characters, so blankchar equals myKey. Changing a slice start or length changes what
            ' is stored.
            blankchar = Mid(myKey, 1, 3) & Mid(myKey, 4, 3) & Mid(myKey, 7, 3) & Mid(myKey, 10, 3)
            ' The key sits between two fixed literals. Changing either literal changes the length
            ' and content of the encoded first line.
            charputing = "ProgrambyPrisarix1999since00" & blankchar & "-noactivate01202105208107"
            ' The prefix literal has 28 characters, the key has 12 and the suffix literal has 25.
            ' The loop therefore runs 65 times, and the key occupies characters 29 to 40 of the
            ' result. Mid is 1-based, so the loop starts at 1, not 0.
            For i = 1 To charputing.Length
                ' Each pass reads exactly one character at position i. Because i never goes past
                ' charputing.Length, Mid never runs off the end of the string.
                d5 = Mid(charputing, i, 1)
                ' Each character's code point is raised by 13 before it is written, so the first
                ' line has exactly one character per character of charputing. Decoding subtracts
                ' 13 from each one.
                d6 = AscW(d5) + 13
                ' Chr (not ChrW) maps codes 128 to 255 through the current ANSI code page, and
                ' lowercase letters from "s" upward shift past 127. The written characters can
                ' therefore depend on the machine's code page, and switching to ChrW would change
                ' them.
                myactivasi = myactivasi & Chr(d6)
            Next
            ' The encoded code is always the first line of every file written here. The filler
            ' lines follow it.
            Using sw As StreamWriter = File.CreateText(myFileFullpath)
                ' File.CreateText writes UTF-8. Encoded characters with codes up to 127 take one
                ' byte each, while those at 128 or above take more, so the byte length of this
                ' line can exceed its 65 characters. Any reader must decode the file as UTF-8 to
                ' get the characters back. Worked example: key digits shift by 13, so
                ' "092407200503" is stored as "=F?A=D?==B=@", because "0" (48) becomes "=" (61)
                ' and "9" (57) becomes "F" (70).
                sw.WriteLine(myactivasi)
                ' 20 passes of 28 lines each write 560 filler lines after the first line.
                For i = 0 To 19
                    ' Every filler line is a fixed literal, and none of them uses the key or any
                    ' value computed above. Only the first line of each file differs from one call
                    ' to the next. The ChrW calls insert code points 127 to 134, which are joined
                    ' between the literal pieces.
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    ' This line begins with ChrW(&H7F), a code point just below 128. Like the
                    ' other inserted characters, it is written through UTF-8 exactly as given.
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
                Next
                ' Close is called before the Using block ends, which flushes all lines to disk.
                ' The later Dispose has nothing left to write.
                sw.Close()
            End Using

            ' The companion file names are fixed, so every call writes to the same five-name set
            ' in myFilepath regardless of xFile. If xFile is one of these names, that file is
            ' written again here.
            Using sw As StreamWriter = File.CreateText(myFilepath & "Wprinterapi.dll")
                ' myactivasi is built once, before any file is opened. The five files therefore
                ' share an identical first line, even if the clock moves on while they are being
                ' written.
                sw.WriteLine(myactivasi)
                ' 11 passes of 22 lines each write 242 filler lines after the same first line as
                ' the primary file.
                For i = 0 To 10
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    ' Lines ending in "411" and lines ending in "456" alternate throughout these
                    ' blocks. They are distinct literals, and both kinds are written exactly as
                    ' given.
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    ' This file ends with 243 lines in total: the shared first line plus 11 passes
                    ' of 22 filler lines.
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                Next
                ' If this write or Close throws, the primary file already exists. The next call
                ' then returns at the File.Exists check and never writes this file or the ones
                ' after it.
                sw.Close()
            End Using
            ' Despite the .dll extension, this is a plain UTF-8 text file written by StreamWriter.
            ' File.CreateText truncates any existing file of this name before writing.
            Using sw As StreamWriter = File.CreateText(myFilepath & "BrokerLib.dll")
                ' This first line is the same as in the other four files, so any of the five can
                ' supply the encoded code.
                sw.WriteLine(myactivasi)
                ' 9 passes of 20 lines each write 180 filler lines.
                For i = 0 To 8
                    ' This block uses 20 distinct literal lines per pass, in an order of its own,
                    ' so the file has 181 lines in total.
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    ' This is the last line of each pass here. The loop bound of 8 gives 9 passes
                    ' because For includes both of its ends.
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                Next
                ' Each Using block closes its file before the next one opens, so the five files
                ' are never open at the same time.
                sw.Close()
            End Using

            ' This is the fourth of the five files, written only after the first three have been
            ' closed. Another failure here again leaves the earlier files on disk.
            Using sw As StreamWriter = File.CreateText(myFilepath & "DataExchange.dll")
                ' The shared encoded line again comes first, before any filler.
                sw.WriteLine(myactivasi)
                ' 16 passes of 26 lines each write 416 filler lines.
                For i = 0 To 15
                    ' Each of the 16 passes writes these 26 literals in order, so the file has 417
                    ' lines in total.
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    ' This variant, containing "f88945", appears once per pass here and once per
                    ' pass in the primary file. It does not appear in the other three files.
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                ' Closing here releases the handle before the last file is opened.
                sw.Close()
            End Using
            ' This is the last and largest file. With 1 plus 26 times 33 lines, it has 859 lines
            ' in total.
            Using sw As StreamWriter = File.CreateText(myFilepath & "PCShellCommonProxy.dll")
                ' This write also places the shared encoded line first.
                sw.WriteLine(myactivasi)
                ' 26 passes of 33 lines each write 858 filler lines.
                For i = 0 To 25
                    ' This pass begins with the same literal twice, separated by one other line
                    ' (205 and 207). All 33 lines are written in order on each of the 26 passes.
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgf88945ks" & ChrW(&H81) & ">ฉฉF€v{p:{|sglfkglfkg568598")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">LFC€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>35so99JO454589pE?หlfkyerqfkglfl>zlfkyerqfkglfl>zn" & ChrW(&H81) & "9g")
                    sw.WriteLine("rxweE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "5934954olkgxe,:|np" & ChrW(&H81) & "6985695869g6fglfkglfkg568598")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>=")
                    sw.WriteLine("??=?nzo86435ks" & ChrW(&H81) & ">ฉฉF€v{p:{|np=?>=E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>ฤ)?>=B?=ss>s")
                    sw.WriteLine("Xix=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">FFF€v{p:{|nddrrFfererers>=>np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "???=?>=B?=XZ>JK")
                    sw.WriteLine("E?=Bnzo" & ChrW(&H86) & "[n{|€|s" & ChrW(&H81) & ">F8359349v{p:xq>=E?=B>=>:{|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "r=>?=?>=B?=EX>r")
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser411")
                    sw.WriteLine("p54?nzo" & ChrW(&H86) & "[n{X|กyerqo99JO454589pE?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "n" & ChrW(&H81) & "9g6.fglfkgB?=ผAs>1")
                    ' This is the last filler line written by the method. After this pass the loop
                    ' ends and the file is closed.
                    sw.WriteLine("p54E?หB>=xe,:|np" & ChrW(&H81) & "v" & ChrW(&H83) & "59345835ks" & ChrW(&H81) & ">ฉฉF€v{p:fglfkg5685986sdddddser456")
                Next
                ' This is the last step on the success path. Nothing on that path ever assigns
                ' myActivate, so after a successful call it keeps whatever value it had before.
                sw.Close()
            End Using
        Catch
            ' The Catch has no filter, so any exception sets this value. That includes a bad path,
            ' a file name with invalid characters, denied access or a full disk, whichever of the
            ' five writes it occurs in. The method then returns normally.
            myActivate = "Y"
        End Try
    End Sub
End Module
