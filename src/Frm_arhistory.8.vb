' Turns stored image bytes into a standalone bitmap, and sends both toolbar buttons to PrintData,
' which each call with its own mode letter.
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Dictionary
Imports Stimulsoft.Report.Components
Imports Stimulsoft.Report.Export
Imports System.IO

Partial Public Class Frm_arhistory
    Inherits System.Windows.Forms.Form

    Private Shared Function ConvertToImage( _
    ByVal imageObj As Object) As Image
        ' The cast throws if the object is not a byte array, including DBNull.
        Dim serializedImageData() As Byte = CType(imageObj, Byte())
        Dim MemoryStream As System.IO.MemoryStream = New System.IO.MemoryStream(serializedImageData)
        Using MemoryStream
            Using loadedImage As Image = Image.FromStream(MemoryStream)
                ' The image is copied into a new Bitmap because an image from FromStream needs its
                ' stream open, and both are disposed here.
                Return New Bitmap(loadedImage)
            End Using
        End Using
    End Function
    Private Sub ToolStripPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripPrint.Click
        PrintData("P")
    End Sub
    Private Sub ToolStripDesign_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDesign.Click
        ' Same routine as printing, with only the letter changed.
        PrintData("D")
    End Sub

End Class
