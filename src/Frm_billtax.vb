' Holds the form's state and text: string permission flags that all start as "Y", run-state flags
' that start as "N", and fixed Thai message strings for prompts and warnings. The constructor only
' builds the form's controls.
Partial Public Class Frm_billtax

    ''' <summary>
    ''' Permissions are kept as "Y"/"N" strings rather than Booleans, so any check must compare
    ''' text.
    ''' </summary>
    Private mCanopen As String = "Y"
    Private mCanadd As String = "Y"
    Private mCanedit As String = "Y"
    Private mCandelete As String = "Y"
    Private mCanprint As String = "Y"
    Private mCandesign As String = "Y"
    Private mFormtext As String = ""
    Private mChkLoop As Boolean = False
    Private mImmages As Object
    Private mBitConvert() As Byte
    Dim mPathfile As String = ""
    ''' <summary>
    ''' Both run-state flags use the same "Y"/"N" text convention and start at "N".
    ''' </summary>
    Dim mChkruntemp As String = "N"
    Dim mChkrundoc As String = "N"


    Private mErrorMsg As String = "ไม่สามารถจัดการข้อมูล เนื่องจาก "
    Private mAddMsg As String = "ต้องการบันทึกข้อมูลนี้หรือไม่ ? "
    Private mEditMsg As String = "ต้องการแก้ไขข้อมูลนี้หรือไม่ ? "
    Private mDeleteMsg As String = "ต้องการลบข้อมูลนี้หรือไม่ ? "
    Private mWarningMsg As String = "ไม่มีการป้อนข้อมูลโปรดตรวจสอบ !"
    Private mNotFoundMsg As String = "ไม่พบข้อมูล โปรดตรวจสอบ !"
    Private mDupMsg As String = "ข้อมูลซ้ำ โปรดตรวจสอบ !"

    Private mWarningMsg1 As String = "ไม่มีการป้อนเลขที่สัญญา โปรดตรวจสอบ ! "
    Private mWarningMsg2 As String = "ไม่มีการป้อนเลขที่ใบกำกับภาษี โปรดตรวจสอบ !  "
    Private mWarningMsg3 As String = "ไม่มีการป้อนเลขที่การออกเอกสาร โปรดตรวจสอบ ! "
    Private mWarningMsg4 As String = "เลขสัญญานี้ได้ปิดบัญชีหรือยกเลิกไปแล้ว โปรดตรวจสอบ ! "
    Private mWarningMsg5 As String = "การ์ดนี้มีสถานะไม่มีการนำส่งต้องการทำงานต่อไปหรือไม่ ? "
    Private mWarningMsg6 As String = "ไม่สามารถคำนวณค่างวดนี้ได้เนื่องจากมีเอกสารนี้อยู่แล้ว โปรดตรวจสอบ ! "
    ''' <summary>
    ''' Thai text fragments for installment periods; mPartbegin and mPartend bracket a range of
    ''' period numbers.
    ''' </summary>
    Private mPartdes As String = "ชำระค่างวดประจำงวดที่ "
    Private mPartbegin As String = "ชำระค่างวดตั้งแต่งวดที่ "
    Private mPartend As String = "  ถึงงวดที่  "

    ''' <summary>
    ''' Field initializers above run before this body, so every default is set before
    ''' InitializeComponent.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
