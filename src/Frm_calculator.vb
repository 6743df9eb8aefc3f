Imports System.Globalization

''' <summary>
''' A plain four-function calculator: keys by mouse or keyboard (digits, . + - * / = or Enter, and
''' C). Each operator works on the running total, left to right.
''' </summary>
Public Class Frm_calculator
    ''' <summary>
    ''' Running result that each operator applies to.
    ''' </summary>
    Private mTotal As Decimal = 0
    ''' <summary>
    ''' Operator still waiting for its right-hand number. It is empty at start, after = and after C.
    ''' </summary>
    Private mOperator As String = ""
    ''' <summary>
    ''' True when the next digit must start a new number rather than extend the display.
    ''' </summary>
    Private mNewNumber As Boolean = True

    Private Sub Frm_calculator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        For Each mKey As String In {"7", "8", "9", "/", "4", "5", "6", "*", "1", "2", "3", "-", "0", ".", "=", "+", "C"}
            Dim btn As New Button With {.Text = mKey, .Name = "Btn" & mKey, .Size = New Size(50, 40), .TabStop = False}
            ' Each button passes its own caption, so clicks and typed keys share PressKey.
            AddHandler btn.Click, Sub(s, ev) PressKey(CType(s, Button).Text)
            PanelKeys.Controls.Add(btn)
        Next
    End Sub

    Private Sub Frm_calculator_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' UCase lets a typed c clear, and Enter is treated as =.
        Dim mKey As String = UCase(e.KeyChar)
        If e.KeyChar = ChrW(13) Then mKey = "="
        If "0123456789.+-*/=C".Contains(mKey) Then
            e.Handled = True
            PressKey(mKey)
        End If
    End Sub

    Private Sub PressKey(ByVal mKey As String)
        Select Case mKey
            Case "C"
                mTotal = 0 : mOperator = "" : mNewNumber = True
                TxtDisplay.Text = "0"
            Case "."
                If mNewNumber Then TxtDisplay.Text = "0" : mNewNumber = False
                If Not TxtDisplay.Text.Contains(".") Then TxtDisplay.Text &= "."
            ' Example: 2 + 3 * 4 = shows 5 when * is pressed, then 20 at =, with no operator
            ' precedence.
            Case "+", "-", "*", "/", "="
                ' A second operator with no number typed in between only replaces the first.
                If Not mNewNumber Or mOperator = "" Then Call Calculate()
                mOperator = If(mKey = "=", "", mKey)
                mNewNumber = True
            Case Else
                ' Replacing a lone 0 avoids leading zeros such as "07".
                If mNewNumber Or TxtDisplay.Text = "0" Then TxtDisplay.Text = ""
                TxtDisplay.Text &= mKey
                mNewNumber = False
        End Select
        TxtDisplay.Focus()
    End Sub

    Private Sub Calculate()
        Try
            ' The invariant culture keeps "." as the decimal point. Division by zero, overflow and
            ' parsing "Error" all land in Catch, which resets the total to 0.
            Dim mValue As Decimal = Decimal.Parse(TxtDisplay.Text, CultureInfo.InvariantCulture)
            Select Case mOperator
                Case "+" : mTotal += mValue
                Case "-" : mTotal -= mValue
                Case "*" : mTotal *= mValue
                Case "/" : mTotal /= mValue
                Case Else : mTotal = mValue
            End Select
            TxtDisplay.Text = mTotal.ToString(CultureInfo.InvariantCulture)
        Catch ex As Exception
            mTotal = 0
            TxtDisplay.Text = "Error"
        End Try
    End Sub
End Class
