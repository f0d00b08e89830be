<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCRAnalysis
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
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkAutoScale = New System.Windows.Forms.CheckBox()
        Me.paLift = New System.Windows.Forms.Panel()
        Me.txtn = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtR0 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtmaxCR = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.hbBank = New System.Windows.Forms.HScrollBar()
        Me.lblBank = New System.Windows.Forms.Label()
        Me.lblDR = New System.Windows.Forms.Label()
        Me.hbDR = New System.Windows.Forms.HScrollBar()
        Me.lblv = New System.Windows.Forms.Label()
        Me.hbV = New System.Windows.Forms.HScrollBar()
        Me.Panel1.SuspendLayout()
        Me.paLift.SuspendLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UserDia
        '
        Me.UserDia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserDia.Location = New System.Drawing.Point(1, 0)
        Me.UserDia.Name = "UserDia"
        Me.UserDia.Size = New System.Drawing.Size(785, 549)
        Me.UserDia.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.lblv)
        Me.Panel1.Controls.Add(Me.hbV)
        Me.Panel1.Controls.Add(Me.lblDR)
        Me.Panel1.Controls.Add(Me.hbDR)
        Me.Panel1.Controls.Add(Me.lblBank)
        Me.Panel1.Controls.Add(Me.hbBank)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Location = New System.Drawing.Point(381, 555)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(394, 39)
        Me.Panel1.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(259, 12)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "v [km/h]:"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(3, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Delta Center [m]:"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(154, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Bank:"
        '
        'chkAutoScale
        '
        Me.chkAutoScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAutoScale.AutoSize = True
        Me.chkAutoScale.Checked = True
        Me.chkAutoScale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoScale.Location = New System.Drawing.Point(300, 568)
        Me.chkAutoScale.Name = "chkAutoScale"
        Me.chkAutoScale.Size = New System.Drawing.Size(75, 17)
        Me.chkAutoScale.TabIndex = 5
        Me.chkAutoScale.Text = "AutoScale"
        Me.chkAutoScale.UseVisualStyleBackColor = True
        '
        'paLift
        '
        Me.paLift.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.paLift.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.paLift.Controls.Add(Me.txtn)
        Me.paLift.Controls.Add(Me.Label5)
        Me.paLift.Controls.Add(Me.Label4)
        Me.paLift.Controls.Add(Me.txtR0)
        Me.paLift.Controls.Add(Me.Label3)
        Me.paLift.Controls.Add(Me.Label2)
        Me.paLift.Controls.Add(Me.txtmaxCR)
        Me.paLift.Controls.Add(Me.Label1)
        Me.paLift.Location = New System.Drawing.Point(12, 555)
        Me.paLift.Name = "paLift"
        Me.paLift.Size = New System.Drawing.Size(266, 39)
        Me.paLift.TabIndex = 4
        '
        'txtn
        '
        Me.txtn.Location = New System.Drawing.Point(220, 7)
        Me.txtn.Name = "txtn"
        Me.txtn.Size = New System.Drawing.Size(28, 20)
        Me.txtn.TabIndex = 7
        Me.txtn.Text = "2"
        Me.txtn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(207, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "n:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(186, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(15, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "m"
        '
        'txtR0
        '
        Me.txtR0.Location = New System.Drawing.Point(144, 7)
        Me.txtR0.Name = "txtR0"
        Me.txtR0.Size = New System.Drawing.Size(36, 20)
        Me.txtR0.TabIndex = 4
        Me.txtR0.Text = "200"
        Me.txtR0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(123, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "R0:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(93, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "m/s"
        '
        'txtmaxCR
        '
        Me.txtmaxCR.Location = New System.Drawing.Point(51, 7)
        Me.txtmaxCR.Name = "txtmaxCR"
        Me.txtmaxCR.Size = New System.Drawing.Size(36, 20)
        Me.txtmaxCR.TabIndex = 1
        Me.txtmaxCR.Text = "5"
        Me.txtmaxCR.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "max CR:"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'hbBank
        '
        Me.hbBank.Location = New System.Drawing.Point(192, 12)
        Me.hbBank.Maximum = 75
        Me.hbBank.Minimum = 10
        Me.hbBank.Name = "hbBank"
        Me.hbBank.Size = New System.Drawing.Size(53, 15)
        Me.hbBank.TabIndex = 18
        Me.hbBank.Value = 40
        '
        'lblBank
        '
        Me.lblBank.BackColor = System.Drawing.Color.White
        Me.lblBank.Location = New System.Drawing.Point(208, 12)
        Me.lblBank.Name = "lblBank"
        Me.lblBank.Size = New System.Drawing.Size(19, 15)
        Me.lblBank.TabIndex = 19
        Me.lblBank.Text = "40"
        Me.lblBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblDR
        '
        Me.lblDR.BackColor = System.Drawing.Color.White
        Me.lblDR.Location = New System.Drawing.Point(103, 12)
        Me.lblDR.Name = "lblDR"
        Me.lblDR.Size = New System.Drawing.Size(30, 16)
        Me.lblDR.TabIndex = 21
        Me.lblDR.Text = "0"
        Me.lblDR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'hbDR
        '
        Me.hbDR.Location = New System.Drawing.Point(87, 12)
        Me.hbDR.Maximum = 110
        Me.hbDR.Name = "hbDR"
        Me.hbDR.Size = New System.Drawing.Size(64, 16)
        Me.hbDR.SmallChange = 5
        Me.hbDR.TabIndex = 20
        '
        'lblv
        '
        Me.lblv.BackColor = System.Drawing.Color.White
        Me.lblv.Location = New System.Drawing.Point(326, 12)
        Me.lblv.Name = "lblv"
        Me.lblv.Size = New System.Drawing.Size(30, 16)
        Me.lblv.TabIndex = 23
        Me.lblv.Text = "0"
        Me.lblv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'hbV
        '
        Me.hbV.Location = New System.Drawing.Point(310, 12)
        Me.hbV.Maximum = 200
        Me.hbV.Name = "hbV"
        Me.hbV.Size = New System.Drawing.Size(64, 16)
        Me.hbV.TabIndex = 22
        '
        'frmCRAnalysis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(787, 599)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.chkAutoScale)
        Me.Controls.Add(Me.paLift)
        Me.Controls.Add(Me.UserDia)
        Me.MinimizeBox = False
        Me.Name = "frmCRAnalysis"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CR-Analysis"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.paLift.ResumeLayout(False)
        Me.paLift.PerformLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UserDia As UserDiagramm.UserDiagramm
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkAutoScale As System.Windows.Forms.CheckBox
    Friend WithEvents paLift As System.Windows.Forms.Panel
    Friend WithEvents txtn As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtR0 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtmaxCR As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblBank As System.Windows.Forms.Label
    Friend WithEvents hbBank As System.Windows.Forms.HScrollBar
    Friend WithEvents lblDR As System.Windows.Forms.Label
    Friend WithEvents hbDR As System.Windows.Forms.HScrollBar
    Friend WithEvents lblv As System.Windows.Forms.Label
    Friend WithEvents hbV As System.Windows.Forms.HScrollBar
End Class
