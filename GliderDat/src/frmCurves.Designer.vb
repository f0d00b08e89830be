<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCurves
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.chk4 = New System.Windows.Forms.CheckBox
        Me.chk3 = New System.Windows.Forms.CheckBox
        Me.chk2 = New System.Windows.Forms.CheckBox
        Me.coFL4 = New System.Windows.Forms.ComboBox
        Me.coFL3 = New System.Windows.Forms.ComboBox
        Me.coFL2 = New System.Windows.Forms.ComboBox
        Me.coBallast4 = New System.Windows.Forms.ComboBox
        Me.coBallast3 = New System.Windows.Forms.ComboBox
        Me.coBallast2 = New System.Windows.Forms.ComboBox
        Me.picCurve4 = New System.Windows.Forms.PictureBox
        Me.txtBeschr4 = New System.Windows.Forms.TextBox
        Me.coPlane4 = New System.Windows.Forms.ComboBox
        Me.coClass4 = New System.Windows.Forms.ComboBox
        Me.picCurve3 = New System.Windows.Forms.PictureBox
        Me.txtBeschr3 = New System.Windows.Forms.TextBox
        Me.coPlane3 = New System.Windows.Forms.ComboBox
        Me.coClass3 = New System.Windows.Forms.ComboBox
        Me.picCurve2 = New System.Windows.Forms.PictureBox
        Me.txtBeschr2 = New System.Windows.Forms.TextBox
        Me.coPlane2 = New System.Windows.Forms.ComboBox
        Me.coClass2 = New System.Windows.Forms.ComboBox
        Me.picCurve1 = New System.Windows.Forms.PictureBox
        Me.txtBeschr1 = New System.Windows.Forms.TextBox
        Me.coFL1 = New System.Windows.Forms.ComboBox
        Me.coBallast1 = New System.Windows.Forms.ComboBox
        Me.coPlane1 = New System.Windows.Forms.ComboBox
        Me.coClass1 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.picColorFive = New System.Windows.Forms.PictureBox
        Me.picColorFour = New System.Windows.Forms.PictureBox
        Me.picColorThree = New System.Windows.Forms.PictureBox
        Me.picColorTwo = New System.Windows.Forms.PictureBox
        Me.picColorOne = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.picWidthFour = New System.Windows.Forms.PictureBox
        Me.picStyleDashDot = New System.Windows.Forms.PictureBox
        Me.picStyleDot = New System.Windows.Forms.PictureBox
        Me.picStyleDash = New System.Windows.Forms.PictureBox
        Me.picStyleSolid = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.picWidthThree = New System.Windows.Forms.PictureBox
        Me.picWidthTwo = New System.Windows.Forms.PictureBox
        Me.picWidthOne = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        CType(Me.picCurve4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurve3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurve2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCurve1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColorFive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColorFour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColorThree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColorTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picColorOne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWidthFour, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStyleDashDot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStyleDot, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStyleDash, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStyleSolid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWidthThree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWidthTwo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picWidthOne, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.chk4)
        Me.Panel1.Controls.Add(Me.chk3)
        Me.Panel1.Controls.Add(Me.chk2)
        Me.Panel1.Controls.Add(Me.coFL4)
        Me.Panel1.Controls.Add(Me.coFL3)
        Me.Panel1.Controls.Add(Me.coFL2)
        Me.Panel1.Controls.Add(Me.coBallast4)
        Me.Panel1.Controls.Add(Me.coBallast3)
        Me.Panel1.Controls.Add(Me.coBallast2)
        Me.Panel1.Controls.Add(Me.picCurve4)
        Me.Panel1.Controls.Add(Me.txtBeschr4)
        Me.Panel1.Controls.Add(Me.coPlane4)
        Me.Panel1.Controls.Add(Me.coClass4)
        Me.Panel1.Controls.Add(Me.picCurve3)
        Me.Panel1.Controls.Add(Me.txtBeschr3)
        Me.Panel1.Controls.Add(Me.coPlane3)
        Me.Panel1.Controls.Add(Me.coClass3)
        Me.Panel1.Controls.Add(Me.picCurve2)
        Me.Panel1.Controls.Add(Me.txtBeschr2)
        Me.Panel1.Controls.Add(Me.coPlane2)
        Me.Panel1.Controls.Add(Me.coClass2)
        Me.Panel1.Controls.Add(Me.picCurve1)
        Me.Panel1.Controls.Add(Me.txtBeschr1)
        Me.Panel1.Controls.Add(Me.coFL1)
        Me.Panel1.Controls.Add(Me.coBallast1)
        Me.Panel1.Controls.Add(Me.coPlane1)
        Me.Panel1.Controls.Add(Me.coClass1)
        Me.Panel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel1.Location = New System.Drawing.Point(7, 25)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(769, 135)
        Me.Panel1.TabIndex = 0
        '
        'chk4
        '
        Me.chk4.AutoSize = True
        Me.chk4.Location = New System.Drawing.Point(6, 102)
        Me.chk4.Name = "chk4"
        Me.chk4.Size = New System.Drawing.Size(15, 14)
        Me.chk4.TabIndex = 36
        Me.chk4.UseVisualStyleBackColor = True
        '
        'chk3
        '
        Me.chk3.AutoSize = True
        Me.chk3.Location = New System.Drawing.Point(6, 72)
        Me.chk3.Name = "chk3"
        Me.chk3.Size = New System.Drawing.Size(15, 14)
        Me.chk3.TabIndex = 35
        Me.chk3.UseVisualStyleBackColor = True
        '
        'chk2
        '
        Me.chk2.AutoSize = True
        Me.chk2.Location = New System.Drawing.Point(6, 42)
        Me.chk2.Name = "chk2"
        Me.chk2.Size = New System.Drawing.Size(15, 14)
        Me.chk2.TabIndex = 34
        Me.chk2.UseVisualStyleBackColor = True
        '
        'coFL4
        '
        Me.coFL4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coFL4.FormattingEnabled = True
        Me.coFL4.Items.AddRange(New Object() {"0 m", "500 m", "1000 m", "1500 m", "2000 m", "2500 m", "3000 m", "3500 m", "4000 m", "5000 m"})
        Me.coFL4.Location = New System.Drawing.Point(334, 99)
        Me.coFL4.Name = "coFL4"
        Me.coFL4.Size = New System.Drawing.Size(70, 22)
        Me.coFL4.TabIndex = 33
        Me.coFL4.Visible = False
        '
        'coFL3
        '
        Me.coFL3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coFL3.FormattingEnabled = True
        Me.coFL3.Items.AddRange(New Object() {"0 m", "500 m", "1000 m", "1500 m", "2000 m", "2500 m", "3000 m", "3500 m", "4000 m", "5000 m"})
        Me.coFL3.Location = New System.Drawing.Point(334, 69)
        Me.coFL3.Name = "coFL3"
        Me.coFL3.Size = New System.Drawing.Size(70, 22)
        Me.coFL3.TabIndex = 32
        Me.coFL3.Visible = False
        '
        'coFL2
        '
        Me.coFL2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coFL2.FormattingEnabled = True
        Me.coFL2.Items.AddRange(New Object() {"0 m", "500 m", "1000 m", "1500 m", "2000 m", "2500 m", "3000 m", "3500 m", "4000 m", "5000 m"})
        Me.coFL2.Location = New System.Drawing.Point(334, 38)
        Me.coFL2.Name = "coFL2"
        Me.coFL2.Size = New System.Drawing.Size(70, 22)
        Me.coFL2.TabIndex = 31
        Me.coFL2.Visible = False
        '
        'coBallast4
        '
        Me.coBallast4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coBallast4.FormattingEnabled = True
        Me.coBallast4.Items.AddRange(New Object() {"100 %", "75 %", "50%", "25 %", "0 %"})
        Me.coBallast4.Location = New System.Drawing.Point(262, 98)
        Me.coBallast4.Name = "coBallast4"
        Me.coBallast4.Size = New System.Drawing.Size(66, 22)
        Me.coBallast4.TabIndex = 30
        Me.coBallast4.Visible = False
        '
        'coBallast3
        '
        Me.coBallast3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coBallast3.FormattingEnabled = True
        Me.coBallast3.Items.AddRange(New Object() {"100 %", "75 %", "50%", "25 %", "0 %"})
        Me.coBallast3.Location = New System.Drawing.Point(262, 68)
        Me.coBallast3.Name = "coBallast3"
        Me.coBallast3.Size = New System.Drawing.Size(66, 22)
        Me.coBallast3.TabIndex = 29
        Me.coBallast3.Visible = False
        '
        'coBallast2
        '
        Me.coBallast2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coBallast2.FormattingEnabled = True
        Me.coBallast2.Items.AddRange(New Object() {"100 %", "75 %", "50%", "25 %", "0 %"})
        Me.coBallast2.Location = New System.Drawing.Point(262, 37)
        Me.coBallast2.Name = "coBallast2"
        Me.coBallast2.Size = New System.Drawing.Size(66, 22)
        Me.coBallast2.TabIndex = 28
        Me.coBallast2.Visible = False
        '
        'picCurve4
        '
        Me.picCurve4.BackColor = System.Drawing.Color.White
        Me.picCurve4.Location = New System.Drawing.Point(703, 99)
        Me.picCurve4.Name = "picCurve4"
        Me.picCurve4.Size = New System.Drawing.Size(57, 20)
        Me.picCurve4.TabIndex = 27
        Me.picCurve4.TabStop = False
        Me.picCurve4.Visible = False
        '
        'txtBeschr4
        '
        Me.txtBeschr4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeschr4.Location = New System.Drawing.Point(431, 98)
        Me.txtBeschr4.Name = "txtBeschr4"
        Me.txtBeschr4.Size = New System.Drawing.Size(261, 20)
        Me.txtBeschr4.TabIndex = 26
        Me.txtBeschr4.Visible = False
        '
        'coPlane4
        '
        Me.coPlane4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coPlane4.FormattingEnabled = True
        Me.coPlane4.Location = New System.Drawing.Point(135, 99)
        Me.coPlane4.Name = "coPlane4"
        Me.coPlane4.Size = New System.Drawing.Size(121, 22)
        Me.coPlane4.TabIndex = 23
        Me.coPlane4.Visible = False
        '
        'coClass4
        '
        Me.coClass4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coClass4.FormattingEnabled = True
        Me.coClass4.Items.AddRange(New Object() {"All", "Open", "18 m", "15 m", "Standard", "Club", "World", "School"})
        Me.coClass4.Location = New System.Drawing.Point(36, 98)
        Me.coClass4.Name = "coClass4"
        Me.coClass4.Size = New System.Drawing.Size(93, 22)
        Me.coClass4.TabIndex = 22
        Me.coClass4.Visible = False
        '
        'picCurve3
        '
        Me.picCurve3.BackColor = System.Drawing.Color.White
        Me.picCurve3.Location = New System.Drawing.Point(703, 69)
        Me.picCurve3.Name = "picCurve3"
        Me.picCurve3.Size = New System.Drawing.Size(57, 20)
        Me.picCurve3.TabIndex = 20
        Me.picCurve3.TabStop = False
        Me.picCurve3.Visible = False
        '
        'txtBeschr3
        '
        Me.txtBeschr3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeschr3.Location = New System.Drawing.Point(431, 68)
        Me.txtBeschr3.Name = "txtBeschr3"
        Me.txtBeschr3.Size = New System.Drawing.Size(261, 20)
        Me.txtBeschr3.TabIndex = 19
        Me.txtBeschr3.Visible = False
        '
        'coPlane3
        '
        Me.coPlane3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coPlane3.FormattingEnabled = True
        Me.coPlane3.Location = New System.Drawing.Point(135, 69)
        Me.coPlane3.Name = "coPlane3"
        Me.coPlane3.Size = New System.Drawing.Size(121, 22)
        Me.coPlane3.TabIndex = 16
        Me.coPlane3.Visible = False
        '
        'coClass3
        '
        Me.coClass3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coClass3.FormattingEnabled = True
        Me.coClass3.Items.AddRange(New Object() {"All", "Open", "18 m", "15 m", "Standard", "Club", "World", "School"})
        Me.coClass3.Location = New System.Drawing.Point(36, 68)
        Me.coClass3.Name = "coClass3"
        Me.coClass3.Size = New System.Drawing.Size(93, 22)
        Me.coClass3.TabIndex = 15
        Me.coClass3.Visible = False
        '
        'picCurve2
        '
        Me.picCurve2.BackColor = System.Drawing.Color.White
        Me.picCurve2.Location = New System.Drawing.Point(703, 39)
        Me.picCurve2.Name = "picCurve2"
        Me.picCurve2.Size = New System.Drawing.Size(57, 20)
        Me.picCurve2.TabIndex = 13
        Me.picCurve2.TabStop = False
        Me.picCurve2.Visible = False
        '
        'txtBeschr2
        '
        Me.txtBeschr2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeschr2.Location = New System.Drawing.Point(431, 38)
        Me.txtBeschr2.Name = "txtBeschr2"
        Me.txtBeschr2.Size = New System.Drawing.Size(261, 20)
        Me.txtBeschr2.TabIndex = 12
        Me.txtBeschr2.Visible = False
        '
        'coPlane2
        '
        Me.coPlane2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coPlane2.FormattingEnabled = True
        Me.coPlane2.Location = New System.Drawing.Point(135, 39)
        Me.coPlane2.Name = "coPlane2"
        Me.coPlane2.Size = New System.Drawing.Size(121, 22)
        Me.coPlane2.TabIndex = 9
        Me.coPlane2.Visible = False
        '
        'coClass2
        '
        Me.coClass2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coClass2.FormattingEnabled = True
        Me.coClass2.Items.AddRange(New Object() {"All", "Open", "18 m", "15 m", "Standard", "Club", "World", "School"})
        Me.coClass2.Location = New System.Drawing.Point(36, 38)
        Me.coClass2.Name = "coClass2"
        Me.coClass2.Size = New System.Drawing.Size(93, 22)
        Me.coClass2.TabIndex = 8
        Me.coClass2.Visible = False
        '
        'picCurve1
        '
        Me.picCurve1.BackColor = System.Drawing.Color.White
        Me.picCurve1.Location = New System.Drawing.Point(703, 9)
        Me.picCurve1.Name = "picCurve1"
        Me.picCurve1.Size = New System.Drawing.Size(57, 20)
        Me.picCurve1.TabIndex = 6
        Me.picCurve1.TabStop = False
        '
        'txtBeschr1
        '
        Me.txtBeschr1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeschr1.Location = New System.Drawing.Point(431, 8)
        Me.txtBeschr1.Name = "txtBeschr1"
        Me.txtBeschr1.Size = New System.Drawing.Size(261, 20)
        Me.txtBeschr1.TabIndex = 5
        '
        'coFL1
        '
        Me.coFL1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coFL1.FormattingEnabled = True
        Me.coFL1.Items.AddRange(New Object() {"0 m", "500 m", "1000 m", "1500 m", "2000 m", "2500 m", "3000 m", "3500 m", "4000 m", "5000 m"})
        Me.coFL1.Location = New System.Drawing.Point(334, 8)
        Me.coFL1.Name = "coFL1"
        Me.coFL1.Size = New System.Drawing.Size(70, 22)
        Me.coFL1.TabIndex = 4
        '
        'coBallast1
        '
        Me.coBallast1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coBallast1.FormattingEnabled = True
        Me.coBallast1.Items.AddRange(New Object() {"100 %", "75 %", "50%", "25 %", "0 %"})
        Me.coBallast1.Location = New System.Drawing.Point(262, 8)
        Me.coBallast1.Name = "coBallast1"
        Me.coBallast1.Size = New System.Drawing.Size(66, 22)
        Me.coBallast1.TabIndex = 3
        '
        'coPlane1
        '
        Me.coPlane1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coPlane1.FormattingEnabled = True
        Me.coPlane1.Location = New System.Drawing.Point(135, 9)
        Me.coPlane1.Name = "coPlane1"
        Me.coPlane1.Size = New System.Drawing.Size(121, 22)
        Me.coPlane1.TabIndex = 2
        '
        'coClass1
        '
        Me.coClass1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coClass1.FormattingEnabled = True
        Me.coClass1.Items.AddRange(New Object() {"All", "Open", "18 m", "15 m", "Standard", "Club", "World", "School"})
        Me.coClass1.Location = New System.Drawing.Point(36, 8)
        Me.coClass1.Name = "coClass1"
        Me.coClass1.Size = New System.Drawing.Size(93, 22)
        Me.coClass1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(61, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Class"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(143, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Plane"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(270, 6)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(51, 16)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Ballast"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(342, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "FL"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(439, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Description"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(714, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 16)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Curve"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.picColorFive)
        Me.Panel2.Controls.Add(Me.picColorFour)
        Me.Panel2.Controls.Add(Me.picColorThree)
        Me.Panel2.Controls.Add(Me.picColorTwo)
        Me.Panel2.Controls.Add(Me.picColorOne)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.picWidthFour)
        Me.Panel2.Controls.Add(Me.picStyleDashDot)
        Me.Panel2.Controls.Add(Me.picStyleDot)
        Me.Panel2.Controls.Add(Me.picStyleDash)
        Me.Panel2.Controls.Add(Me.picStyleSolid)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.picWidthThree)
        Me.Panel2.Controls.Add(Me.picWidthTwo)
        Me.Panel2.Controls.Add(Me.picWidthOne)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.Location = New System.Drawing.Point(7, 166)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(416, 110)
        Me.Panel2.TabIndex = 8
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.White
        Me.PictureBox2.Location = New System.Drawing.Point(338, 45)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(62, 19)
        Me.PictureBox2.TabIndex = 17
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Location = New System.Drawing.Point(338, 17)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(62, 19)
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'picColorFive
        '
        Me.picColorFive.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.picColorFive.Location = New System.Drawing.Point(338, 73)
        Me.picColorFive.Name = "picColorFive"
        Me.picColorFive.Size = New System.Drawing.Size(62, 19)
        Me.picColorFive.TabIndex = 15
        Me.picColorFive.TabStop = False
        '
        'picColorFour
        '
        Me.picColorFour.BackColor = System.Drawing.Color.Green
        Me.picColorFour.Location = New System.Drawing.Point(270, 73)
        Me.picColorFour.Name = "picColorFour"
        Me.picColorFour.Size = New System.Drawing.Size(62, 19)
        Me.picColorFour.TabIndex = 14
        Me.picColorFour.TabStop = False
        '
        'picColorThree
        '
        Me.picColorThree.BackColor = System.Drawing.Color.Blue
        Me.picColorThree.Location = New System.Drawing.Point(204, 73)
        Me.picColorThree.Name = "picColorThree"
        Me.picColorThree.Size = New System.Drawing.Size(62, 19)
        Me.picColorThree.TabIndex = 13
        Me.picColorThree.TabStop = False
        '
        'picColorTwo
        '
        Me.picColorTwo.BackColor = System.Drawing.Color.Red
        Me.picColorTwo.Location = New System.Drawing.Point(134, 73)
        Me.picColorTwo.Name = "picColorTwo"
        Me.picColorTwo.Size = New System.Drawing.Size(62, 19)
        Me.picColorTwo.TabIndex = 12
        Me.picColorTwo.TabStop = False
        '
        'picColorOne
        '
        Me.picColorOne.BackColor = System.Drawing.Color.Black
        Me.picColorOne.Location = New System.Drawing.Point(65, 73)
        Me.picColorOne.Name = "picColorOne"
        Me.picColorOne.Size = New System.Drawing.Size(63, 19)
        Me.picColorOne.TabIndex = 11
        Me.picColorOne.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(42, 16)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Color"
        '
        'picWidthFour
        '
        Me.picWidthFour.BackColor = System.Drawing.Color.White
        Me.picWidthFour.Location = New System.Drawing.Point(270, 17)
        Me.picWidthFour.Name = "picWidthFour"
        Me.picWidthFour.Size = New System.Drawing.Size(62, 19)
        Me.picWidthFour.TabIndex = 9
        Me.picWidthFour.TabStop = False
        '
        'picStyleDashDot
        '
        Me.picStyleDashDot.BackColor = System.Drawing.Color.White
        Me.picStyleDashDot.Location = New System.Drawing.Point(270, 45)
        Me.picStyleDashDot.Name = "picStyleDashDot"
        Me.picStyleDashDot.Size = New System.Drawing.Size(62, 19)
        Me.picStyleDashDot.TabIndex = 8
        Me.picStyleDashDot.TabStop = False
        '
        'picStyleDot
        '
        Me.picStyleDot.BackColor = System.Drawing.Color.White
        Me.picStyleDot.Location = New System.Drawing.Point(202, 45)
        Me.picStyleDot.Name = "picStyleDot"
        Me.picStyleDot.Size = New System.Drawing.Size(62, 19)
        Me.picStyleDot.TabIndex = 7
        Me.picStyleDot.TabStop = False
        '
        'picStyleDash
        '
        Me.picStyleDash.BackColor = System.Drawing.Color.White
        Me.picStyleDash.Location = New System.Drawing.Point(134, 45)
        Me.picStyleDash.Name = "picStyleDash"
        Me.picStyleDash.Size = New System.Drawing.Size(62, 19)
        Me.picStyleDash.TabIndex = 6
        Me.picStyleDash.TabStop = False
        '
        'picStyleSolid
        '
        Me.picStyleSolid.BackColor = System.Drawing.Color.White
        Me.picStyleSolid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picStyleSolid.Location = New System.Drawing.Point(65, 45)
        Me.picStyleSolid.Name = "picStyleSolid"
        Me.picStyleSolid.Size = New System.Drawing.Size(63, 19)
        Me.picStyleSolid.TabIndex = 5
        Me.picStyleSolid.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 16)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Style"
        '
        'picWidthThree
        '
        Me.picWidthThree.BackColor = System.Drawing.Color.White
        Me.picWidthThree.Location = New System.Drawing.Point(202, 17)
        Me.picWidthThree.Name = "picWidthThree"
        Me.picWidthThree.Size = New System.Drawing.Size(62, 19)
        Me.picWidthThree.TabIndex = 3
        Me.picWidthThree.TabStop = False
        '
        'picWidthTwo
        '
        Me.picWidthTwo.BackColor = System.Drawing.Color.White
        Me.picWidthTwo.Location = New System.Drawing.Point(134, 17)
        Me.picWidthTwo.Name = "picWidthTwo"
        Me.picWidthTwo.Size = New System.Drawing.Size(62, 19)
        Me.picWidthTwo.TabIndex = 2
        Me.picWidthTwo.TabStop = False
        '
        'picWidthOne
        '
        Me.picWidthOne.BackColor = System.Drawing.Color.White
        Me.picWidthOne.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picWidthOne.Location = New System.Drawing.Point(65, 17)
        Me.picWidthOne.Name = "picWidthOne"
        Me.picWidthOne.Size = New System.Drawing.Size(63, 19)
        Me.picWidthOne.TabIndex = 1
        Me.picWidthOne.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Width"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(467, 247)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 28)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(655, 244)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(104, 28)
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmCurves
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(788, 293)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCurves"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Curves"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picCurve4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurve3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurve2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCurve1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColorFive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColorFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColorThree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColorTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picColorOne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWidthFour, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStyleDashDot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStyleDot, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStyleDash, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStyleSolid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWidthThree, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWidthTwo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWidthOne, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents coClass1 As System.Windows.Forms.ComboBox
    Friend WithEvents coBallast1 As System.Windows.Forms.ComboBox
    Friend WithEvents coPlane1 As System.Windows.Forms.ComboBox
    Friend WithEvents picCurve1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtBeschr1 As System.Windows.Forms.TextBox
    Friend WithEvents coFL1 As System.Windows.Forms.ComboBox
    Friend WithEvents picCurve4 As System.Windows.Forms.PictureBox
    Friend WithEvents txtBeschr4 As System.Windows.Forms.TextBox
    Friend WithEvents coPlane4 As System.Windows.Forms.ComboBox
    Friend WithEvents coClass4 As System.Windows.Forms.ComboBox
    Friend WithEvents picCurve3 As System.Windows.Forms.PictureBox
    Friend WithEvents txtBeschr3 As System.Windows.Forms.TextBox
    Friend WithEvents coPlane3 As System.Windows.Forms.ComboBox
    Friend WithEvents coClass3 As System.Windows.Forms.ComboBox
    Friend WithEvents picCurve2 As System.Windows.Forms.PictureBox
    Friend WithEvents txtBeschr2 As System.Windows.Forms.TextBox
    Friend WithEvents coPlane2 As System.Windows.Forms.ComboBox
    Friend WithEvents coClass2 As System.Windows.Forms.ComboBox
    Friend WithEvents coFL2 As System.Windows.Forms.ComboBox
    Friend WithEvents coBallast4 As System.Windows.Forms.ComboBox
    Friend WithEvents coBallast3 As System.Windows.Forms.ComboBox
    Friend WithEvents coBallast2 As System.Windows.Forms.ComboBox
    Friend WithEvents coFL4 As System.Windows.Forms.ComboBox
    Friend WithEvents coFL3 As System.Windows.Forms.ComboBox
    Friend WithEvents chk4 As System.Windows.Forms.CheckBox
    Friend WithEvents chk3 As System.Windows.Forms.CheckBox
    Friend WithEvents chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents picWidthOne As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picWidthThree As System.Windows.Forms.PictureBox
    Friend WithEvents picWidthTwo As System.Windows.Forms.PictureBox
    Friend WithEvents picStyleDot As System.Windows.Forms.PictureBox
    Friend WithEvents picStyleDash As System.Windows.Forms.PictureBox
    Friend WithEvents picStyleSolid As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents picStyleDashDot As System.Windows.Forms.PictureBox
    Friend WithEvents picWidthFour As System.Windows.Forms.PictureBox
    Friend WithEvents picColorFour As System.Windows.Forms.PictureBox
    Friend WithEvents picColorThree As System.Windows.Forms.PictureBox
    Friend WithEvents picColorTwo As System.Windows.Forms.PictureBox
    Friend WithEvents picColorOne As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents picColorFive As System.Windows.Forms.PictureBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
