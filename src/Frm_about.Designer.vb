<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_about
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
        Me.LbProgram = New System.Windows.Forms.Label()
        Me.LbVersion = New System.Windows.Forms.Label()
        Me.LbCompany = New System.Windows.Forms.Label()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LbProgram
        '
        Me.LbProgram.AutoSize = True
        Me.LbProgram.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LbProgram.Location = New System.Drawing.Point(20, 20)
        Me.LbProgram.Name = "LbProgram"
        '
        'LbVersion
        '
        Me.LbVersion.AutoSize = True
        Me.LbVersion.Location = New System.Drawing.Point(20, 55)
        Me.LbVersion.Name = "LbVersion"
        '
        'LbCompany
        '
        Me.LbCompany.AutoSize = True
        Me.LbCompany.Location = New System.Drawing.Point(20, 80)
        Me.LbCompany.Name = "LbCompany"
        Me.LbCompany.UseMnemonic = False
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(270, 110)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 30)
        Me.BtnOK.TabIndex = 0
        Me.BtnOK.Text = "ตกลง"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'Frm_about
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 150)
        Me.Controls.Add(Me.LbProgram)
        Me.Controls.Add(Me.LbVersion)
        Me.Controls.Add(Me.LbCompany)
        Me.Controls.Add(Me.BtnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_about"
        Me.Text = "เกี่ยวกับโปรแกรม"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LbProgram As System.Windows.Forms.Label
    Friend WithEvents LbVersion As System.Windows.Forms.Label
    Friend WithEvents LbCompany As System.Windows.Forms.Label
    Friend WithEvents BtnOK As System.Windows.Forms.Button
End Class
