<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBallastResearch
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.  
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.UserDia = New UserDiagramm.UserDiagramm()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optAlfa = New System.Windows.Forms.RadioButton()
        Me.optR = New System.Windows.Forms.RadioButton()
        Me.optSt = New System.Windows.Forms.RadioButton()
        Me.optVavg = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtmetSt = New System.Windows.Forms.TextBox()
        Me.btnCalculate = New System.Windows.Forms.Button()
        Me.txtR0 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txta = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtHS = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtVmet = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPlane = New System.Windows.Forms.Label()
        Me.txtFL = New System.Windows.Forms.Label()
        Me.chkSetAlfa = New System.Windows.Forms.CheckBox()
        Me.txtAlfa = New System.Windows.Forms.TextBox()
        Me.optVPr = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UserDia
        '
        Me.UserDia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UserDia.Location = New System.Drawing.Point(0, 2)
        Me.UserDia.Name = "UserDia"
        Me.UserDia.Size = New System.Drawing.Size(608, 470)
        Me.UserDia.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.optVPr)
        Me.Panel1.Controls.Add(Me.optAlfa)
        Me.Panel1.Controls.Add(Me.optR)
        Me.Panel1.Controls.Add(Me.optSt)
        Me.Panel1.Controls.Add(Me.optVavg)
        Me.Panel1.Location = New System.Drawing.Point(12, 478)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(326, 41)
        Me.Panel1.TabIndex = 2
        '
        'optAlfa
        '
        Me.optAlfa.AutoSize = True
        Me.optAlfa.Location = New System.Drawing.Point(269, 13)
        Me.optAlfa.Name = "optAlfa"
        Me.optAlfa.Size = New System.Drawing.Size(50, 17)
        Me.optAlfa.TabIndex = 3
        Me.optAlfa.TabStop = True
        Me.optAlfa.Text = "Bank"
        Me.optAlfa.UseVisualStyleBackColor = True
        '
        'optR
        '
        Me.optR.AutoSize = True
        Me.optR.Location = New System.Drawing.Point(194, 13)
        Me.optR.Name = "optR"
        Me.optR.Size = New System.Drawing.Size(58, 17)
        Me.optR.TabIndex = 2
        Me.optR.TabStop = True
        Me.optR.Text = "Radius"
        Me.optR.UseVisualStyleBackColor = True
        '
        'optSt
        '
        Me.optSt.AutoSize = True
        Me.optSt.Location = New System.Drawing.Point(138, 13)
        Me.optSt.Name = "optSt"
        Me.optSt.Size = New System.Drawing.Size(50, 17)
        Me.optSt.TabIndex = 1
        Me.optSt.TabStop = True
        Me.optSt.Text = "Climb"
        Me.optSt.UseVisualStyleBackColor = True
        '
        'optVavg
        '
        Me.optVavg.AutoSize = True
        Me.optVavg.Checked = True
        Me.optVavg.Location = New System.Drawing.Point(82, 13)
        Me.optVavg.Name = "optVavg"
        Me.optVavg.Size = New System.Drawing.Size(50, 17)
        Me.optVavg.TabIndex = 0
        Me.optVavg.TabStop = True
        Me.optVavg.Text = "Vavg"
        Me.optVavg.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(614, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "metCRmax (m/s):"
        '
        'txtmetSt
        '
        Me.txtmetSt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtmetSt.Location = New System.Drawing.Point(708, 77)
        Me.txtmetSt.Name = "txtmetSt"
        Me.txtmetSt.Size = New System.Drawing.Size(68, 20)
        Me.txtmetSt.TabIndex = 4
        Me.txtmetSt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnCalculate
        '
        Me.btnCalculate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalculate.Location = New System.Drawing.Point(658, 484)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(118, 31)
        Me.btnCalculate.TabIndex = 5
        Me.btnCalculate.Text = "Calculate"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'txtR0
        '
        Me.txtR0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtR0.Location = New System.Drawing.Point(708, 103)
        Me.txtR0.Name = "txtR0"
        Me.txtR0.Size = New System.Drawing.Size(68, 20)
        Me.txtR0.TabIndex = 7
        Me.txtR0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(614, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "R0 (m):"
        '
        'txta
        '
        Me.txta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txta.Location = New System.Drawing.Point(708, 129)
        Me.txta.Name = "txta"
        Me.txta.Size = New System.Drawing.Size(68, 20)
        Me.txta.TabIndex = 9
        Me.txta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(614, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(19, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "a :"
        '
        'txtHS
        '
        Me.txtHS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHS.Location = New System.Drawing.Point(708, 170)
        Me.txtHS.Name = "txtHS"
        Me.txtHS.Size = New System.Drawing.Size(68, 20)
        Me.txtHS.TabIndex = 11
        Me.txtHS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(614, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "H/S:"
        '
        'txtVmet
        '
        Me.txtVmet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVmet.Location = New System.Drawing.Point(708, 196)
        Me.txtVmet.Name = "txtVmet"
        Me.txtVmet.Size = New System.Drawing.Size(68, 20)
        Me.txtVmet.TabIndex = 13
        Me.txtVmet.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(614, 199)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Vmet (m/s):"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(614, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Flight Level (m):"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(614, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Plane:"
        '
        'txtPlane
        '
        Me.txtPlane.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPlane.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtPlane.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlane.Location = New System.Drawing.Point(673, 9)
        Me.txtPlane.Name = "txtPlane"
        Me.txtPlane.Size = New System.Drawing.Size(103, 22)
        Me.txtPlane.TabIndex = 17
        Me.txtPlane.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFL
        '
        Me.txtFL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFL.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtFL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFL.Location = New System.Drawing.Point(708, 36)
        Me.txtFL.Name = "txtFL"
        Me.txtFL.Size = New System.Drawing.Size(68, 22)
        Me.txtFL.TabIndex = 18
        Me.txtFL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSetAlfa
        '
        Me.chkSetAlfa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkSetAlfa.AutoSize = True
        Me.chkSetAlfa.Location = New System.Drawing.Point(355, 493)
        Me.chkSetAlfa.Name = "chkSetAlfa"
        Me.chkSetAlfa.Size = New System.Drawing.Size(73, 17)
        Me.chkSetAlfa.TabIndex = 19
        Me.chkSetAlfa.Text = "Set Bank:"
        Me.chkSetAlfa.UseVisualStyleBackColor = True
        '
        'txtAlfa
        '
        Me.txtAlfa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAlfa.Location = New System.Drawing.Point(438, 490)
        Me.txtAlfa.Name = "txtAlfa"
        Me.txtAlfa.Size = New System.Drawing.Size(22, 20)
        Me.txtAlfa.TabIndex = 20
        Me.txtAlfa.Text = "40"
        Me.txtAlfa.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAlfa.Visible = False
        '
        'optVPr
        '
        Me.optVPr.AutoSize = True
        Me.optVPr.Checked = True
        Me.optVPr.Location = New System.Drawing.Point(3, 12)
        Me.optVPr.Name = "optVPr"
        Me.optVPr.Size = New System.Drawing.Size(58, 17)
        Me.optVPr.TabIndex = 4
        Me.optVPr.TabStop = True
        Me.optVPr.Text = "Vavg%"
        Me.optVPr.UseVisualStyleBackColor = True
        '
        'frmBallastResearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(782, 522)
        Me.Controls.Add(Me.txtAlfa)
        Me.Controls.Add(Me.chkSetAlfa)
        Me.Controls.Add(Me.txtFL)
        Me.Controls.Add(Me.txtPlane)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtVmet)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtHS)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txta)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtR0)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.txtmetSt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.UserDia)
        Me.MaximizeBox = False
        Me.Name = "frmBallastResearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ballast Research"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UserDia As UserDiagramm.UserDiagramm
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optSt As System.Windows.Forms.RadioButton
    Friend WithEvents optVavg As System.Windows.Forms.RadioButton
    Friend WithEvents optAlfa As System.Windows.Forms.RadioButton
    Friend WithEvents optR As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtmetSt As System.Windows.Forms.TextBox
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents txtR0 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txta As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtHS As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVmet As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPlane As System.Windows.Forms.Label
    Friend WithEvents txtFL As System.Windows.Forms.Label
    Friend WithEvents chkSetAlfa As System.Windows.Forms.CheckBox
    Friend WithEvents txtAlfa As System.Windows.Forms.TextBox
    Friend WithEvents optVPr As System.Windows.Forms.RadioButton
End Class
