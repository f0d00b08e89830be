<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskData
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
        Me.lblWolkenbasis = New System.Windows.Forms.Label
        Me.lblWindspeed = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.lblDirection = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblStrengthVar = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblThermalStrength = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.lblWidthVar = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblThermalWidth = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblThermalActivity = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.lblFinishHeight = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblStartHeight = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lblScenery = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Cloudbase:"
        '
        'lblWolkenbasis
        '
        Me.lblWolkenbasis.BackColor = System.Drawing.Color.White
        Me.lblWolkenbasis.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWolkenbasis.Location = New System.Drawing.Point(114, 46)
        Me.lblWolkenbasis.Name = "lblWolkenbasis"
        Me.lblWolkenbasis.Size = New System.Drawing.Size(76, 21)
        Me.lblWolkenbasis.TabIndex = 1
        Me.lblWolkenbasis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblWindspeed
        '
        Me.lblWindspeed.BackColor = System.Drawing.Color.White
        Me.lblWindspeed.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWindspeed.Location = New System.Drawing.Point(114, 78)
        Me.lblWindspeed.Name = "lblWindspeed"
        Me.lblWindspeed.Size = New System.Drawing.Size(76, 21)
        Me.lblWindspeed.TabIndex = 3
        Me.lblWindspeed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Windspeed:"
        '
        'lblDirection
        '
        Me.lblDirection.BackColor = System.Drawing.Color.White
        Me.lblDirection.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblDirection.Location = New System.Drawing.Point(326, 78)
        Me.lblDirection.Name = "lblDirection"
        Me.lblDirection.Size = New System.Drawing.Size(76, 21)
        Me.lblDirection.TabIndex = 5
        Me.lblDirection.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(242, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Direction:"
        '
        'lblStrengthVar
        '
        Me.lblStrengthVar.BackColor = System.Drawing.Color.White
        Me.lblStrengthVar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStrengthVar.Location = New System.Drawing.Point(326, 128)
        Me.lblStrengthVar.Name = "lblStrengthVar"
        Me.lblStrengthVar.Size = New System.Drawing.Size(76, 21)
        Me.lblStrengthVar.TabIndex = 9
        Me.lblStrengthVar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(242, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Variation:"
        '
        'lblThermalStrength
        '
        Me.lblThermalStrength.BackColor = System.Drawing.Color.White
        Me.lblThermalStrength.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblThermalStrength.Location = New System.Drawing.Point(114, 128)
        Me.lblThermalStrength.Name = "lblThermalStrength"
        Me.lblThermalStrength.Size = New System.Drawing.Size(76, 21)
        Me.lblThermalStrength.TabIndex = 7
        Me.lblThermalStrength.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 132)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Thermalstrength:"
        '
        'lblWidthVar
        '
        Me.lblWidthVar.BackColor = System.Drawing.Color.White
        Me.lblWidthVar.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblWidthVar.Location = New System.Drawing.Point(326, 159)
        Me.lblWidthVar.Name = "lblWidthVar"
        Me.lblWidthVar.Size = New System.Drawing.Size(76, 21)
        Me.lblWidthVar.TabIndex = 13
        Me.lblWidthVar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(242, 163)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Variation:"
        '
        'lblThermalWidth
        '
        Me.lblThermalWidth.BackColor = System.Drawing.Color.White
        Me.lblThermalWidth.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblThermalWidth.Location = New System.Drawing.Point(114, 159)
        Me.lblThermalWidth.Name = "lblThermalWidth"
        Me.lblThermalWidth.Size = New System.Drawing.Size(76, 21)
        Me.lblThermalWidth.TabIndex = 11
        Me.lblThermalWidth.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 163)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Thermalwidth:"
        '
        'lblThermalActivity
        '
        Me.lblThermalActivity.BackColor = System.Drawing.Color.White
        Me.lblThermalActivity.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblThermalActivity.Location = New System.Drawing.Point(114, 190)
        Me.lblThermalActivity.Name = "lblThermalActivity"
        Me.lblThermalActivity.Size = New System.Drawing.Size(76, 21)
        Me.lblThermalActivity.TabIndex = 15
        Me.lblThermalActivity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(21, 194)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Thermalactivity:"
        '
        'lblFinishHeight
        '
        Me.lblFinishHeight.BackColor = System.Drawing.Color.White
        Me.lblFinishHeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFinishHeight.Location = New System.Drawing.Point(326, 240)
        Me.lblFinishHeight.Name = "lblFinishHeight"
        Me.lblFinishHeight.Size = New System.Drawing.Size(76, 21)
        Me.lblFinishHeight.TabIndex = 19
        Me.lblFinishHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(242, 244)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Finishheight:"
        '
        'lblStartHeight
        '
        Me.lblStartHeight.BackColor = System.Drawing.Color.White
        Me.lblStartHeight.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblStartHeight.Location = New System.Drawing.Point(114, 240)
        Me.lblStartHeight.Name = "lblStartHeight"
        Me.lblStartHeight.Size = New System.Drawing.Size(76, 21)
        Me.lblStartHeight.TabIndex = 17
        Me.lblStartHeight.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(21, 244)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Startheight:"
        '
        'lblScenery
        '
        Me.lblScenery.BackColor = System.Drawing.Color.White
        Me.lblScenery.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblScenery.Location = New System.Drawing.Point(114, 9)
        Me.lblScenery.Name = "lblScenery"
        Me.lblScenery.Size = New System.Drawing.Size(194, 21)
        Me.lblScenery.TabIndex = 21
        Me.lblScenery.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(21, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Scenery:"
        '
        'TaskData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 297)
        Me.Controls.Add(Me.lblScenery)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblFinishHeight)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblStartHeight)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblThermalActivity)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblWidthVar)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblThermalWidth)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblStrengthVar)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblThermalStrength)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblDirection)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblWindspeed)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblWolkenbasis)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TaskData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TaskData"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWolkenbasis As System.Windows.Forms.Label
    Friend WithEvents lblWindspeed As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDirection As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblStrengthVar As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblThermalStrength As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblWidthVar As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblThermalWidth As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblThermalActivity As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFinishHeight As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblStartHeight As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblScenery As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
