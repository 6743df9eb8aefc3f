<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_calculator
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TxtDisplay = New System.Windows.Forms.TextBox()
        Me.PanelKeys = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'TxtDisplay
        '
        Me.TxtDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!)
        Me.TxtDisplay.Location = New System.Drawing.Point(8, 8)
        Me.TxtDisplay.Name = "TxtDisplay"
        Me.TxtDisplay.ReadOnly = True
        Me.TxtDisplay.Size = New System.Drawing.Size(224, 29)
        Me.TxtDisplay.TabIndex = 0
        Me.TxtDisplay.Text = "0"
        Me.TxtDisplay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelKeys
        '
        Me.PanelKeys.Location = New System.Drawing.Point(8, 44)
        Me.PanelKeys.Name = "PanelKeys"
        Me.PanelKeys.Size = New System.Drawing.Size(228, 230)
        Me.PanelKeys.TabIndex = 1
        '
        'Frm_calculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.Controls.Add(Me.TxtDisplay)
        Me.Controls.Add(Me.PanelKeys)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Frm_calculator"
        Me.Text = "เครื่องคิดเลข"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtDisplay As System.Windows.Forms.TextBox
    Friend WithEvents PanelKeys As System.Windows.Forms.FlowLayoutPanel
End Class
