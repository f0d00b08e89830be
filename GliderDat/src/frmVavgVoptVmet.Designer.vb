<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVavgVoptVmet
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
        Me.components = New System.ComponentModel.Container
        Me.UserDia = New UserDiagramm.UserDiagramm
        Me.btnOK = New System.Windows.Forms.Button
        Me.hbVmet = New System.Windows.Forms.HScrollBar
        Me.lblVmet = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'UserDia
        '
        Me.UserDia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.UserDia.Location = New System.Drawing.Point(0, 0)
        Me.UserDia.Name = "UserDia"
        Me.UserDia.Size = New System.Drawing.Size(775, 559)
        Me.UserDia.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(647, 576)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 22)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'hbVmet
        '
        Me.hbVmet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.hbVmet.Location = New System.Drawing.Point(141, 581)
        Me.hbVmet.Maximum = 309
        Me.hbVmet.Minimum = -100
        Me.hbVmet.Name = "hbVmet"
        Me.hbVmet.Size = New System.Drawing.Size(118, 15)
        Me.hbVmet.TabIndex = 6
        '
        'lblVmet
        '
        Me.lblVmet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblVmet.BackColor = System.Drawing.Color.White
        Me.lblVmet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVmet.Location = New System.Drawing.Point(79, 581)
        Me.lblVmet.Name = "lblVmet"
        Me.lblVmet.Size = New System.Drawing.Size(44, 15)
        Me.lblVmet.TabIndex = 5
        Me.lblVmet.Text = "0"
        Me.lblVmet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 581)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Vmet [m/s]:"
        '
        'frmVavgVoptVmet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 605)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.hbVmet)
        Me.Controls.Add(Me.lblVmet)
        Me.Controls.Add(Me.UserDia)
        Me.MinimizeBox = False
        Me.Name = "frmVavgVoptVmet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VavgVopt - Vmet"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UserDia As UserDiagramm.UserDiagramm
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents hbVmet As System.Windows.Forms.HScrollBar
    Friend WithEvents lblVmet As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
