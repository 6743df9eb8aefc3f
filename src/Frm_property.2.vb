' Holds per-instance state for this Windows Forms form: string flags that start at "Y", a form
' title, a loop flag, a file path and fixed Thai message texts. The constructor builds the
' controls through InitializeComponent, and Dispose releases the component container.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging

Partial Public Class Frm_property
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim mCanopen As String = "Y"
    ''' <summary>
    ''' The flags are strings rather than Booleans, so any check against them must compare with "Y".
    ''' </summary>
    Dim mCanadd As String = "Y"
    Dim mCanedit As String = "Y"
    Dim mCandelete As String = "Y"
    Dim mCanprint As String = "Y"
    Dim mCandesign As String = "Y"
    Dim mFormtext As String = ""
    Dim mChkLoop As Boolean = False
    Dim mPathfile As String = ""

    'Alert Message
    Dim mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    ''' <summary>
    ''' Each prompt is a fixed Thai text with a trailing question mark, set once when the form is
    ''' created.
    ''' </summary>
    Dim mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Dim mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Dim mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Dim mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Dim mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Dim mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose. The Finally block makes the
            ' base Dispose run even if components.Dispose throws.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
