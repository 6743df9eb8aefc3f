Imports System.Management

''' <summary>
''' Ctrl+Alt+R on the main window: shows this machine's software ID, computed as Frm_unregister
''' computes it ("[ mySID : processor - MAC-derived ]"). It only shows the ID: it reads and writes no
''' file and sets nothing.
''' </summary>
Public Class Frm_readcpuid

    Private Sub Frm_readcpuid_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TxtID.Text = "[ " & mySID & " : " & GetCPU() & " - " & ShowMacaddress(getMacAddress()) & " ]"
    End Sub

    ' The last five characters of the (last) processor's ID, then its clock speed and core count.
    Private Function GetCPU() As String
        Dim myID As String = ""
        Dim myspeed As String = ""
        Dim myCores As String = ""
        Try
            Using oMS As New ManagementObjectSearcher("Select * From Win32_Processor")
                For Each oMOS As ManagementObject In oMS.Get
                    myID = CStr(oMOS.Item("ProcessorID"))
                    myspeed = CStr(oMOS.Item("MaxClockSpeed"))
                    myCores = CStr(oMOS.Item("NumberOfCores"))
                Next
            End Using
            If Trim(myID).Length > 0 And Trim(myspeed).Length > 0 And Trim(myCores).Length > 0 Then
                Return Mid(myID, Trim(myID).Length - 4, Trim(myID).Length) & " - " & Trim(myspeed) & Trim(myCores)
            End If
            Return "NONE"
        Catch
            Return "NONE"
        End Try
    End Function

    ' The first network interface's address, as Frm_unregister takes it.
    Private Function getMacAddress() As String
        Return System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()(0).GetPhysicalAddress.ToString
    End Function

    ' Each of six address bytes plus 9, in hex, the last two digits kept; the first seven digits are
    ' shown, split 5 and 2, with myVersionNo. The sixth byte is read from position 12, exactly as
    ' Frm_unregister reads it, so that both forms show the same ID.
    Private Function ShowMacaddress(ByVal mMac As String) As String
        Try
            If Trim(mMac).Length = 0 Then Return "NONE"
            Dim snCode As String = ""
            For Each mStart As Integer In {1, 3, 5, 7, 9, 12}
                Dim s21 As String = Convert.ToString(Convert.ToInt32(Mid(mMac, mStart, 2), 16) + 9, 16)
                If s21.Length = 3 Then s21 = Mid(s21, 2, 2)
                snCode &= s21.ToUpper
            Next
            Return Mid(snCode, 1, 5) & " - " & Mid(snCode, 6, 2) & myVersionNo
        Catch
            Return "NONE"
        End Try
    End Function
End Class
