' Handles keyboard shortcuts and startup for the bill form. Enter and the arrow keys move focus,
' and function keys call save, cancel, clear, print with "P" or "D", close and mode switching. On
' load it builds and applies language text, keeps the caption, checks permissions and clears
' fields, then may auto-run from shared form parameters.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Menu
Imports DevExpress.Utils.Paint
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraGrid.Columns.GridColumn

Imports System.Drawing
Imports System.Data.SqlClient

Partial Public Class Frm_bill
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region 

    Private Sub Frm_bill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter becomes a Tab keystroke so data entry moves to the next control.
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Down Then
            SendKeys.SendWait("{Tab}")
        ElseIf e.KeyCode = Keys.Up Then
            ' "+{Tab}" sends Shift+Tab, moving focus back one control.
            SendKeys.SendWait("+{Tab}")
        Else
            If e.KeyCode = Keys.F2 Then
                SaveData()
            End If
            If e.KeyCode = Keys.F3 Then
                CancelData()
            End If
            If e.KeyCode = Keys.F4 Then
                ClearText()
            End If
            If e.KeyCode = Keys.F5 Then
                PrintData("P")
            End If
            If e.KeyCode = Keys.F6 Then
                PrintData("D")
            End If
            If e.KeyCode = Keys.F9 Then
                Me.Close()
            End If
            If e.KeyCode = Keys.F12 Then
                Me.Text = SwitchMode(Me.Text)
            End If
            ' "=" binds tighter than "And", so this is Ctrl held together with L; the form name is
            ' passed to the language dialog through the shared parameter.
            If e.Control And e.KeyCode = Keys.L Then
                If myVersion <> "SS" Then
                    myFormParameterStrA = Me.Name
                    Dim frm As New Frm_language
                    frm.Location = New Point(129, 101)
                    frm.ShowDialog()
                End If
            End If
        End If
    End Sub
    Private Sub Frm_bill_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Swallows the Enter character so it doesn't reach the control after KeyDown has already
        ' moved focus.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub
    Private Sub Frm_bill_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateLanguageFileWithGrid(Me, Me.TabControl, Me.GridControlDetail)
        SetLanguage()
        ' Captured after SetLanguage, so it holds the translated caption.
        mFormtext = Me.Text
        Call CleckPermission()
        Call ClearText()
        '----Check AutoRun
        If myFormParameterStrA = "Frm_bill" And Trim(myFormParameterStrB).Length > 0 And myFormParameterDecA > 0 Then
            mChkruntemp = "Y"
            Call ShowCard(myFormParameterStrB, myFormParameterStrC)
            Call CalcPayBetween(myFormParameterDecA, myFormParameterDecB)
            ' Resetting the shared parameters makes the auto-run happen once, not on every later
            ' open.
            myFormParameterStrA = ""
            myFormParameterStrB = ""
            myFormParameterStrC = ""
            myFormParameterDecA = 0
            myFormParameterDecB = 0
        End If
    End Sub
End Class
