<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCirclePolar
    Inherits System.Windows.Forms.Form

    'Form esetiniň goňşy klasslara girdeçeligini üpjün edýär.
    'Iş formasynda Dispose ulanylmaly.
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

    'Windows Forma Döredijisi tarapyndan zerur
    Private components As System.ComponentModel.IContainer

    'NOTE: Aşakdaky prosedura Windows Formanyň Designer-i üçin zerurdyr
    'Ony Windows Forma Designer-i arkaly üýtgetmek bolýar.  
    'Koda Redaktoryň içinde üýtgetmäň.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.UserDia = New UserDiagramm.UserDiagramm
        Me.chkBank = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblBank = New System.Windows.Forms.Label
        Me.hbBank = New System.Windows.Forms.HScrollBar
        Me.SuspendLayout()
        '
        'UserDia
        '
        Me.UserDia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UserDia.Location = New System.Drawing.Point(-1, 1)
        Me.UserDia.Name = "UserDia"
        Me.UserDia.Size = New System.Drawing.Size(756, 566)
        Me.UserDia.TabIndex = 0
        '
        'chkBank
        '
        Me.chkBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkBank.AutoSize = True
        Me.chkBank.Location = New System.Drawing.Point(35, 585)
        Me.chkBank.Name = "chkBank"
        Me.chkBank.Size = New System.Drawing.Size(81, 17)
        Me.chkBank.TabIndex = 1
        Me.chkBank.Text = "Show Bank"
        Me.chkBank.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(122, 586)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Bank:"
        '
        'lblBank
        '
        Me.lblBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblBank.BackColor = System.Drawing.Color.White
        Me.lblBank.Location = New System.Drawing.Point(163, 587)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(35, 15)
        Me.lblBank.TabIndex = 3
        Me.lblBank.Text = "45°"
        Me.lblBank.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'hbBank
        '
        Me.hbBank.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.hbBank.Location = New System.Drawing.Point(217, 588)
        Me.hbBank.Maximum = 75
        Me.hbBank.Minimum = 10
        Me.hbBank.Name = "hbBank"
        Me.hbBank.Size = New System.Drawing.Size(76, 14)
        Me.hbBank.TabIndex = 4
        Me.hbBank.Value = 45
        '
        'frmCirclePolar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(755, 614)
        Me.Controls.Add(Me.hbBank)
        Me.Controls.Add(Me.lblBank)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkBank)
        Me.Controls.Add(Me.UserDia)
        Me.MinimizeBox = False
        Me.Name = "frmCirclePolar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Circle Polar"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UserDia As UserDiagramm.UserDiagramm
    Friend WithEvents chkBank As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents hbBank As System.Windows.Forms.HScrollBar
End Class
