<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClimbRate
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
        Me.chkAutoScale = New System.Windows.Forms.CheckBox()
        Me.paLift.SuspendLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'UserDia
        '
        Me.UserDia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserDia.Location = New System.Drawing.Point(1, 1)
        Me.UserDia.Name = "UserDia"
        Me.UserDia.Size = New System.Drawing.Size(771, 549)
        Me.UserDia.TabIndex = 0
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
        Me.paLift.Location = New System.Drawing.Point(10, 556)
        Me.paLift.Name = "paLift"
        Me.paLift.Size = New System.Drawing.Size(260, 39)
        Me.paLift.TabIndex = 1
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
        'chkAutoScale
        '
        Me.chkAutoScale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAutoScale.AutoSize = True
        Me.chkAutoScale.Checked = True
        Me.chkAutoScale.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoScale.Location = New System.Drawing.Point(290, 567)
        Me.chkAutoScale.Name = "chkAutoScale"
        Me.chkAutoScale.Size = New System.Drawing.Size(75, 17)
        Me.chkAutoScale.TabIndex = 2
        Me.chkAutoScale.Text = "AutoScale"
        Me.chkAutoScale.UseVisualStyleBackColor = True
        '
        'frmClimbRate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 598)
        Me.Controls.Add(Me.chkAutoScale)
        Me.Controls.Add(Me.paLift)
        Me.Controls.Add(Me.UserDia)
        Me.MinimizeBox = False
        Me.Name = "frmClimbRate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Climb Rate"
        Me.paLift.ResumeLayout(False)
        Me.paLift.PerformLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UserDia As UserDiagramm.UserDiagramm
    Friend WithEvents paLift As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtmaxCR As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtn As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtR0 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkAutoScale As System.Windows.Forms.CheckBox
End Class
