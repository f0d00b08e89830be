<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSpeedPolar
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
        Me.lblGN = New System.Windows.Forms.Label()
        Me.hbGN = New System.Windows.Forms.HScrollBar()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.UserDia = New UserDiagramm.UserDiagramm()
        Me.chkGN = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblGN
        '
        Me.lblGN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblGN.AutoSize = True
        Me.lblGN.BackColor = System.Drawing.Color.White
        Me.lblGN.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblGN.Location = New System.Drawing.Point(114, 541)
        Me.lblGN.Name = "lblGN"
        Me.lblGN.Size = New System.Drawing.Size(21, 15)
        Me.lblGN.TabIndex = 2
        Me.lblGN.Text = "15"
        Me.lblGN.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'hbGN
        '
        Me.hbGN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.hbGN.Location = New System.Drawing.Point(147, 542)
        Me.hbGN.Maximum = 75
        Me.hbGN.Minimum = 15
        Me.hbGN.Name = "hbGN"
        Me.hbGN.Size = New System.Drawing.Size(129, 15)
        Me.hbGN.TabIndex = 3
        Me.hbGN.Value = 15
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(638, 540)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 22)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'UserDia
        '
        Me.UserDia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UserDia.Location = New System.Drawing.Point(0, -2)
        Me.UserDia.Name = "UserDia"
        Me.UserDia.Size = New System.Drawing.Size(755, 521)
        Me.UserDia.TabIndex = 0
        '
        'chkGN
        '
        Me.chkGN.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkGN.AutoSize = True
        Me.chkGN.Location = New System.Drawing.Point(10, 540)
        Me.chkGN.Name = "chkGN"
        Me.chkGN.Size = New System.Drawing.Size(98, 17)
        Me.chkGN.TabIndex = 1
        Me.chkGN.Text = "Gliding Number"
        Me.chkGN.UseVisualStyleBackColor = True
        '
        'frmSpeedPolar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(754, 576)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.hbGN)
        Me.Controls.Add(Me.lblGN)
        Me.Controls.Add(Me.chkGN)
        Me.Controls.Add(Me.UserDia)
        Me.MinimizeBox = False
        Me.Name = "frmSpeedPolar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Speed Polar"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UserDia As UserDiagramm.UserDiagramm
    Friend WithEvents lblGN As System.Windows.Forms.Label
    Friend WithEvents hbGN As System.Windows.Forms.HScrollBar
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkGN As System.Windows.Forms.CheckBox
End Class
