<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVavgVopt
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
        Me.SuspendLayout()
        '
        'UserDia
        '
        Me.UserDia.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UserDia.Location = New System.Drawing.Point(0, 0)
        Me.UserDia.Name = "UserDia"
        Me.UserDia.Size = New System.Drawing.Size(775, 605)
        Me.UserDia.TabIndex = 0
        '
        'frmVavgVopt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 605)
        Me.Controls.Add(Me.UserDia)
        Me.MinimizeBox = False
        Me.Name = "frmVavgVopt"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VavgVopt"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UserDia As UserDiagramm.UserDiagramm
End Class
