' Stands in for the smart-card reader program (a device) that Frm_arhistory starts from the exe's
' folder. In place of a card in a reader, a person gives it a card file: one line of comma-separated
' fields as the reader writes them (0 ID, 1 title, 2 and 3 name, 7 birth date, 8 sex code, 10 card
' expiry, 11 and 12 address), with the card's photo, if any, beside it as a .jpg of the same name.
' It writes Id.txt and Img<ID>.jpg into its own folder, where Frm_arhistory reads them; with no card
' file given it writes the line "Error".
Imports System.IO
Imports System.Windows.Forms

Module CardReader

    Sub Main()
        Dim mFolder As String = Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Replace("\"c, Path.DirectorySeparatorChar))
        Dim mLine As String = "Error"
        Using mDialog As New OpenFileDialog With {.Title = "Smart card file"}
            If mDialog.ShowDialog() = DialogResult.OK Then
                mLine = File.ReadAllLines(mDialog.FileName)(0)
                Dim mPhoto As String = Path.ChangeExtension(mDialog.FileName, ".jpg")
                If File.Exists(mPhoto) Then File.Copy(mPhoto, Path.Combine(mFolder, "Img" & Split(mLine, ",")(0).Trim() & ".jpg"), True)
            End If
        End Using
        File.WriteAllText(Path.Combine(mFolder, "Id.txt"), mLine & Environment.NewLine)
    End Sub
End Module
