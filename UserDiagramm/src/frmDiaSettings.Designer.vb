<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiaSettings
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtHeadline = New System.Windows.Forms.TextBox
        Me.txtXAchse = New System.Windows.Forms.TextBox
        Me.txtYAchse = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtXA = New System.Windows.Forms.TextBox
        Me.txtYA = New System.Windows.Forms.TextBox
        Me.txtXE = New System.Windows.Forms.TextBox
        Me.txtYE = New System.Windows.Forms.TextBox
        Me.txtDX = New System.Windows.Forms.TextBox
        Me.txtDY = New System.Windows.Forms.TextBox
        Me.txtDXX = New System.Windows.Forms.TextBox
        Me.txtDYY = New System.Windows.Forms.TextBox
        Me.txtXFormat = New System.Windows.Forms.TextBox
        Me.txtYFormat = New System.Windows.Forms.TextBox
        Me.chkXOben = New System.Windows.Forms.CheckBox
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Headline:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "x-Axis:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "y-Axis:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 139)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(45, 16)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Begin:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(20, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "End:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 191)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 16)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Grid:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(20, 217)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 16)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Aux. Grid:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 243)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 16)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Format:"
        '
        'txtHeadline
        '
        Me.txtHeadline.Location = New System.Drawing.Point(98, 16)
        Me.txtHeadline.Name = "txtHeadline"
        Me.txtHeadline.Size = New System.Drawing.Size(381, 22)
        Me.txtHeadline.TabIndex = 8
        '
        'txtXAchse
        '
        Me.txtXAchse.Location = New System.Drawing.Point(98, 41)
        Me.txtXAchse.Name = "txtXAchse"
        Me.txtXAchse.Size = New System.Drawing.Size(381, 22)
        Me.txtXAchse.TabIndex = 9
        '
        'txtYAchse
        '
        Me.txtYAchse.Location = New System.Drawing.Point(98, 66)
        Me.txtYAchse.Name = "txtYAchse"
        Me.txtYAchse.Size = New System.Drawing.Size(381, 22)
        Me.txtYAchse.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(173, 111)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 16)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "X-Value"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(317, 111)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 16)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Y-Value"
        '
        'txtXA
        '
        Me.txtXA.Location = New System.Drawing.Point(145, 136)
        Me.txtXA.Name = "txtXA"
        Me.txtXA.Size = New System.Drawing.Size(95, 22)
        Me.txtXA.TabIndex = 13
        Me.txtXA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtYA
        '
        Me.txtYA.Location = New System.Drawing.Point(298, 136)
        Me.txtYA.Name = "txtYA"
        Me.txtYA.Size = New System.Drawing.Size(95, 22)
        Me.txtYA.TabIndex = 14
        Me.txtYA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtXE
        '
        Me.txtXE.Location = New System.Drawing.Point(145, 162)
        Me.txtXE.Name = "txtXE"
        Me.txtXE.Size = New System.Drawing.Size(95, 22)
        Me.txtXE.TabIndex = 15
        Me.txtXE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtYE
        '
        Me.txtYE.Location = New System.Drawing.Point(298, 162)
        Me.txtYE.Name = "txtYE"
        Me.txtYE.Size = New System.Drawing.Size(95, 22)
        Me.txtYE.TabIndex = 16
        Me.txtYE.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDX
        '
        Me.txtDX.Location = New System.Drawing.Point(145, 188)
        Me.txtDX.Name = "txtDX"
        Me.txtDX.Size = New System.Drawing.Size(95, 22)
        Me.txtDX.TabIndex = 17
        Me.txtDX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDY
        '
        Me.txtDY.Location = New System.Drawing.Point(298, 188)
        Me.txtDY.Name = "txtDY"
        Me.txtDY.Size = New System.Drawing.Size(95, 22)
        Me.txtDY.TabIndex = 18
        Me.txtDY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDXX
        '
        Me.txtDXX.Location = New System.Drawing.Point(145, 214)
        Me.txtDXX.Name = "txtDXX"
        Me.txtDXX.Size = New System.Drawing.Size(95, 22)
        Me.txtDXX.TabIndex = 19
        Me.txtDXX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDYY
        '
        Me.txtDYY.Location = New System.Drawing.Point(298, 214)
        Me.txtDYY.Name = "txtDYY"
        Me.txtDYY.Size = New System.Drawing.Size(95, 22)
        Me.txtDYY.TabIndex = 20
        Me.txtDYY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtXFormat
        '
        Me.txtXFormat.Location = New System.Drawing.Point(145, 240)
        Me.txtXFormat.Name = "txtXFormat"
        Me.txtXFormat.Size = New System.Drawing.Size(95, 22)
        Me.txtXFormat.TabIndex = 21
        Me.txtXFormat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtYFormat
        '
        Me.txtYFormat.Location = New System.Drawing.Point(298, 240)
        Me.txtYFormat.Name = "txtYFormat"
        Me.txtYFormat.Size = New System.Drawing.Size(95, 22)
        Me.txtYFormat.TabIndex = 22
        Me.txtYFormat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkXOben
        '
        Me.chkXOben.AutoSize = True
        Me.chkXOben.Location = New System.Drawing.Point(197, 280)
        Me.chkXOben.Name = "chkXOben"
        Me.chkXOben.Size = New System.Drawing.Size(107, 20)
        Me.chkXOben.TabIndex = 23
        Me.chkXOben.Text = "x-Achse oben"
        Me.chkXOben.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(93, 334)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(131, 28)
        Me.btnCancel.TabIndex = 24
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(320, 334)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(131, 28)
        Me.btnOK.TabIndex = 25
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmDiaSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(513, 396)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.chkXOben)
        Me.Controls.Add(Me.txtYFormat)
        Me.Controls.Add(Me.txtXFormat)
        Me.Controls.Add(Me.txtDYY)
        Me.Controls.Add(Me.txtDXX)
        Me.Controls.Add(Me.txtDY)
        Me.Controls.Add(Me.txtDX)
        Me.Controls.Add(Me.txtYE)
        Me.Controls.Add(Me.txtXE)
        Me.Controls.Add(Me.txtYA)
        Me.Controls.Add(Me.txtXA)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtYAchse)
        Me.Controls.Add(Me.txtXAchse)
        Me.Controls.Add(Me.txtHeadline)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDiaSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DiaSettings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtHeadline As System.Windows.Forms.TextBox
    Friend WithEvents txtXAchse As System.Windows.Forms.TextBox
    Friend WithEvents txtYAchse As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtXA As System.Windows.Forms.TextBox
    Friend WithEvents txtYA As System.Windows.Forms.TextBox
    Friend WithEvents txtXE As System.Windows.Forms.TextBox
    Friend WithEvents txtYE As System.Windows.Forms.TextBox
    Friend WithEvents txtDX As System.Windows.Forms.TextBox
    Friend WithEvents txtDY As System.Windows.Forms.TextBox
    Friend WithEvents txtDXX As System.Windows.Forms.TextBox
    Friend WithEvents txtDYY As System.Windows.Forms.TextBox
    Friend WithEvents txtXFormat As System.Windows.Forms.TextBox
    Friend WithEvents txtYFormat As System.Windows.Forms.TextBox
    Friend WithEvents chkXOben As System.Windows.Forms.CheckBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
