<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBallastCalculator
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
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtFL = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtVm = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtWind = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDist = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblSec2 = New System.Windows.Forms.Label
        Me.lblWin2 = New System.Windows.Forms.Label
        Me.lblSec1 = New System.Windows.Forms.Label
        Me.lblWin1 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblSpeed2 = New System.Windows.Forms.Label
        Me.lblSpeed1 = New System.Windows.Forms.Label
        Me.lblTtotal2 = New System.Windows.Forms.Label
        Me.lblTtotal1 = New System.Windows.Forms.Label
        Me.lblTGlide2 = New System.Windows.Forms.Label
        Me.lblTGlide1 = New System.Windows.Forms.Label
        Me.lblTCircle2 = New System.Windows.Forms.Label
        Me.lblTCircle1 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblVs2 = New System.Windows.Forms.Label
        Me.lblVs1 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lblVopt2 = New System.Windows.Forms.Label
        Me.lblVopt1 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCR2 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtCR1 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.coBallast2 = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.coBallast1 = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.coPlane2 = New System.Windows.Forms.ComboBox
        Me.coPlane1 = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ErrProv = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.btnCopyClimbrate = New System.Windows.Forms.Button
        Me.lblMessage = New System.Windows.Forms.Label
        Me.btnCalculate = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(27, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "General Datas"
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.Label28)
        Me.Panel1.Controls.Add(Me.txtFL)
        Me.Panel1.Controls.Add(Me.Label27)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtVm)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtWind)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtHeight)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtDist)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(30, 36)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(291, 149)
        Me.Panel1.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(230, 119)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(18, 15)
        Me.Label28.TabIndex = 14
        Me.Label28.Text = "m"
        '
        'txtFL
        '
        Me.txtFL.Location = New System.Drawing.Point(155, 116)
        Me.txtFL.Name = "txtFL"
        Me.txtFL.Size = New System.Drawing.Size(69, 21)
        Me.txtFL.TabIndex = 13
        Me.txtFL.Text = "0"
        Me.txtFL.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(13, 116)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(72, 15)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "Flight Level:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(230, 92)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 15)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "m/s"
        '
        'txtVm
        '
        Me.txtVm.Location = New System.Drawing.Point(155, 89)
        Me.txtVm.Name = "txtVm"
        Me.txtVm.Size = New System.Drawing.Size(69, 21)
        Me.txtVm.TabIndex = 10
        Me.txtVm.Text = "0"
        Me.txtVm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(230, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 15)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "km/h"
        '
        'txtWind
        '
        Me.txtWind.Location = New System.Drawing.Point(155, 61)
        Me.txtWind.Name = "txtWind"
        Me.txtWind.Size = New System.Drawing.Size(69, 21)
        Me.txtWind.TabIndex = 8
        Me.txtWind.Text = "0"
        Me.txtWind.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(230, 38)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(18, 15)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "m"
        '
        'txtHeight
        '
        Me.txtHeight.Location = New System.Drawing.Point(155, 35)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(69, 21)
        Me.txtHeight.TabIndex = 6
        Me.txtHeight.Text = "500"
        Me.txtHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(230, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 15)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "km"
        '
        'txtDist
        '
        Me.txtDist.Location = New System.Drawing.Point(155, 8)
        Me.txtDist.Name = "txtDist"
        Me.txtDist.Size = New System.Drawing.Size(69, 21)
        Me.txtDist.TabIndex = 4
        Me.txtDist.Text = "50"
        Me.txtDist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 15)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Met. Upwind on Glide:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Wind (Rear +, Front -):"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(115, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Heigh above Finish:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Distance to Finish:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(172, 205)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 15)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Plane 1"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(339, 205)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 15)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Plane 2"
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.lblMessage)
        Me.Panel2.Controls.Add(Me.lblSec2)
        Me.Panel2.Controls.Add(Me.lblWin2)
        Me.Panel2.Controls.Add(Me.lblSec1)
        Me.Panel2.Controls.Add(Me.lblWin1)
        Me.Panel2.Controls.Add(Me.Label39)
        Me.Panel2.Controls.Add(Me.Label38)
        Me.Panel2.Controls.Add(Me.Label37)
        Me.Panel2.Controls.Add(Me.Label36)
        Me.Panel2.Controls.Add(Me.Label35)
        Me.Panel2.Controls.Add(Me.Label34)
        Me.Panel2.Controls.Add(Me.Label33)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.Label31)
        Me.Panel2.Controls.Add(Me.Label24)
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.lblSpeed2)
        Me.Panel2.Controls.Add(Me.lblSpeed1)
        Me.Panel2.Controls.Add(Me.lblTtotal2)
        Me.Panel2.Controls.Add(Me.lblTtotal1)
        Me.Panel2.Controls.Add(Me.lblTGlide2)
        Me.Panel2.Controls.Add(Me.lblTGlide1)
        Me.Panel2.Controls.Add(Me.lblTCircle2)
        Me.Panel2.Controls.Add(Me.lblTCircle1)
        Me.Panel2.Controls.Add(Me.Label30)
        Me.Panel2.Controls.Add(Me.Label29)
        Me.Panel2.Controls.Add(Me.Label26)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.lblVs2)
        Me.Panel2.Controls.Add(Me.lblVs1)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.lblVopt2)
        Me.Panel2.Controls.Add(Me.lblVopt1)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.txtCR2)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.txtCR1)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.coBallast2)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.coBallast1)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.coPlane2)
        Me.Panel2.Controls.Add(Me.coPlane1)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Location = New System.Drawing.Point(30, 223)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(428, 290)
        Me.Panel2.TabIndex = 4
        '
        'lblSec2
        '
        Me.lblSec2.AutoSize = True
        Me.lblSec2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec2.Location = New System.Drawing.Point(338, 261)
        Me.lblSec2.Name = "lblSec2"
        Me.lblSec2.Size = New System.Drawing.Size(29, 15)
        Me.lblSec2.TabIndex = 47
        Me.lblSec2.Text = "sec"
        Me.lblSec2.Visible = False
        '
        'lblWin2
        '
        Me.lblWin2.BackColor = System.Drawing.Color.Cyan
        Me.lblWin2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWin2.Location = New System.Drawing.Point(285, 261)
        Me.lblWin2.Name = "lblWin2"
        Me.lblWin2.Size = New System.Drawing.Size(47, 15)
        Me.lblWin2.TabIndex = 46
        Me.lblWin2.Text = "0"
        Me.lblWin2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWin2.Visible = False
        '
        'lblSec1
        '
        Me.lblSec1.AutoSize = True
        Me.lblSec1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSec1.Location = New System.Drawing.Point(162, 261)
        Me.lblSec1.Name = "lblSec1"
        Me.lblSec1.Size = New System.Drawing.Size(29, 15)
        Me.lblSec1.TabIndex = 45
        Me.lblSec1.Text = "sec"
        Me.lblSec1.Visible = False
        '
        'lblWin1
        '
        Me.lblWin1.BackColor = System.Drawing.Color.Cyan
        Me.lblWin1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWin1.Location = New System.Drawing.Point(108, 261)
        Me.lblWin1.Name = "lblWin1"
        Me.lblWin1.Size = New System.Drawing.Size(48, 15)
        Me.lblWin1.TabIndex = 44
        Me.lblWin1.Text = "0"
        Me.lblWin1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblWin1.Visible = False
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(14, 261)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(56, 15)
        Me.Label39.TabIndex = 43
        Me.Label39.Text = "Winner:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(338, 232)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(34, 15)
        Me.Label38.TabIndex = 42
        Me.Label38.Text = "km/h"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(162, 232)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(34, 15)
        Me.Label37.TabIndex = 41
        Me.Label37.Text = "km/h"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(337, 207)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(26, 15)
        Me.Label36.TabIndex = 40
        Me.Label36.Text = "sec"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(338, 183)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(26, 15)
        Me.Label35.TabIndex = 39
        Me.Label35.Text = "sec"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(338, 158)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(26, 15)
        Me.Label34.TabIndex = 38
        Me.Label34.Text = "sec"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(162, 207)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(26, 15)
        Me.Label33.TabIndex = 37
        Me.Label33.Text = "sec"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(162, 183)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(26, 15)
        Me.Label32.TabIndex = 36
        Me.Label32.Text = "sec"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(162, 158)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(26, 15)
        Me.Label31.TabIndex = 35
        Me.Label31.Text = "sec"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(338, 129)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(27, 15)
        Me.Label24.TabIndex = 34
        Me.Label24.Text = "m/s"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(162, 129)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(27, 15)
        Me.Label23.TabIndex = 33
        Me.Label23.Text = "m/s"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(338, 103)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(34, 15)
        Me.Label21.TabIndex = 32
        Me.Label21.Text = "km/h"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(162, 103)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 15)
        Me.Label20.TabIndex = 31
        Me.Label20.Text = "km/h"
        '
        'lblSpeed2
        '
        Me.lblSpeed2.BackColor = System.Drawing.Color.Yellow
        Me.lblSpeed2.Location = New System.Drawing.Point(285, 232)
        Me.lblSpeed2.Name = "lblSpeed2"
        Me.lblSpeed2.Size = New System.Drawing.Size(47, 15)
        Me.lblSpeed2.TabIndex = 30
        Me.lblSpeed2.Text = "0"
        Me.lblSpeed2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSpeed1
        '
        Me.lblSpeed1.BackColor = System.Drawing.Color.Yellow
        Me.lblSpeed1.Location = New System.Drawing.Point(109, 232)
        Me.lblSpeed1.Name = "lblSpeed1"
        Me.lblSpeed1.Size = New System.Drawing.Size(47, 15)
        Me.lblSpeed1.TabIndex = 29
        Me.lblSpeed1.Text = "0"
        Me.lblSpeed1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTtotal2
        '
        Me.lblTtotal2.BackColor = System.Drawing.Color.Yellow
        Me.lblTtotal2.Location = New System.Drawing.Point(285, 207)
        Me.lblTtotal2.Name = "lblTtotal2"
        Me.lblTtotal2.Size = New System.Drawing.Size(47, 15)
        Me.lblTtotal2.TabIndex = 28
        Me.lblTtotal2.Text = "0"
        Me.lblTtotal2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTtotal1
        '
        Me.lblTtotal1.BackColor = System.Drawing.Color.Yellow
        Me.lblTtotal1.Location = New System.Drawing.Point(109, 207)
        Me.lblTtotal1.Name = "lblTtotal1"
        Me.lblTtotal1.Size = New System.Drawing.Size(47, 15)
        Me.lblTtotal1.TabIndex = 27
        Me.lblTtotal1.Text = "0"
        Me.lblTtotal1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTGlide2
        '
        Me.lblTGlide2.BackColor = System.Drawing.Color.Yellow
        Me.lblTGlide2.Location = New System.Drawing.Point(285, 183)
        Me.lblTGlide2.Name = "lblTGlide2"
        Me.lblTGlide2.Size = New System.Drawing.Size(47, 15)
        Me.lblTGlide2.TabIndex = 26
        Me.lblTGlide2.Text = "0"
        Me.lblTGlide2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTGlide1
        '
        Me.lblTGlide1.BackColor = System.Drawing.Color.Yellow
        Me.lblTGlide1.Location = New System.Drawing.Point(109, 183)
        Me.lblTGlide1.Name = "lblTGlide1"
        Me.lblTGlide1.Size = New System.Drawing.Size(47, 15)
        Me.lblTGlide1.TabIndex = 25
        Me.lblTGlide1.Text = "0"
        Me.lblTGlide1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCircle2
        '
        Me.lblTCircle2.BackColor = System.Drawing.Color.Yellow
        Me.lblTCircle2.Location = New System.Drawing.Point(285, 158)
        Me.lblTCircle2.Name = "lblTCircle2"
        Me.lblTCircle2.Size = New System.Drawing.Size(47, 15)
        Me.lblTCircle2.TabIndex = 24
        Me.lblTCircle2.Text = "0"
        Me.lblTCircle2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTCircle1
        '
        Me.lblTCircle1.BackColor = System.Drawing.Color.Yellow
        Me.lblTCircle1.Location = New System.Drawing.Point(109, 158)
        Me.lblTCircle1.Name = "lblTCircle1"
        Me.lblTCircle1.Size = New System.Drawing.Size(47, 15)
        Me.lblTCircle1.TabIndex = 23
        Me.lblTCircle1.Text = "0"
        Me.lblTCircle1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(16, 232)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(46, 15)
        Me.Label30.TabIndex = 22
        Me.Label30.Text = "Speed:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(16, 207)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 15)
        Me.Label29.TabIndex = 21
        Me.Label29.Text = "Ttotal:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(14, 183)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(46, 15)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "TGlide:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(14, 158)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(48, 15)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "TCircle:"
        '
        'lblVs2
        '
        Me.lblVs2.BackColor = System.Drawing.Color.Yellow
        Me.lblVs2.Location = New System.Drawing.Point(284, 129)
        Me.lblVs2.Name = "lblVs2"
        Me.lblVs2.Size = New System.Drawing.Size(48, 15)
        Me.lblVs2.TabIndex = 18
        Me.lblVs2.Text = "0"
        Me.lblVs2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVs1
        '
        Me.lblVs1.BackColor = System.Drawing.Color.Yellow
        Me.lblVs1.Location = New System.Drawing.Point(108, 129)
        Me.lblVs1.Name = "lblVs1"
        Me.lblVs1.Size = New System.Drawing.Size(48, 15)
        Me.lblVs1.TabIndex = 17
        Me.lblVs1.Text = "0"
        Me.lblVs1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(14, 129)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 15)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "Vs:"
        '
        'lblVopt2
        '
        Me.lblVopt2.BackColor = System.Drawing.Color.Yellow
        Me.lblVopt2.Location = New System.Drawing.Point(284, 103)
        Me.lblVopt2.Name = "lblVopt2"
        Me.lblVopt2.Size = New System.Drawing.Size(48, 15)
        Me.lblVopt2.TabIndex = 15
        Me.lblVopt2.Text = "0"
        Me.lblVopt2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVopt1
        '
        Me.lblVopt1.BackColor = System.Drawing.Color.Yellow
        Me.lblVopt1.Location = New System.Drawing.Point(106, 103)
        Me.lblVopt1.Name = "lblVopt1"
        Me.lblVopt1.Size = New System.Drawing.Size(50, 15)
        Me.lblVopt1.TabIndex = 14
        Me.lblVopt1.Text = "0"
        Me.lblVopt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(14, 103)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 15)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "Vopt:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(338, 76)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 15)
        Me.Label18.TabIndex = 12
        Me.Label18.Text = "m/s"
        '
        'txtCR2
        '
        Me.txtCR2.Location = New System.Drawing.Point(284, 73)
        Me.txtCR2.Name = "txtCR2"
        Me.txtCR2.Size = New System.Drawing.Size(48, 21)
        Me.txtCR2.TabIndex = 11
        Me.txtCR2.Text = "1,5"
        Me.txtCR2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(162, 76)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 15)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "m/s"
        '
        'txtCR1
        '
        Me.txtCR1.Location = New System.Drawing.Point(108, 73)
        Me.txtCR1.Name = "txtCR1"
        Me.txtCR1.Size = New System.Drawing.Size(48, 21)
        Me.txtCR1.TabIndex = 9
        Me.txtCR1.Text = "1"
        Me.txtCR1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(14, 76)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 15)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Climbrate:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(343, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 15)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "%"
        '
        'coBallast2
        '
        Me.coBallast2.FormattingEnabled = True
        Me.coBallast2.Items.AddRange(New Object() {"100", "90", "80", "75", "60", "50", "40", "25", "20", "10", "0"})
        Me.coBallast2.Location = New System.Drawing.Point(284, 44)
        Me.coBallast2.Name = "coBallast2"
        Me.coBallast2.Size = New System.Drawing.Size(51, 23)
        Me.coBallast2.TabIndex = 6
        Me.coBallast2.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(165, 47)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 15)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "%"
        '
        'coBallast1
        '
        Me.coBallast1.FormattingEnabled = True
        Me.coBallast1.Items.AddRange(New Object() {"100", "90", "80", "75", "60", "50", "40", "25", "20", "10", "0"})
        Me.coBallast1.Location = New System.Drawing.Point(108, 44)
        Me.coBallast1.Name = "coBallast1"
        Me.coBallast1.Size = New System.Drawing.Size(51, 23)
        Me.coBallast1.TabIndex = 4
        Me.coBallast1.Text = "100"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(47, 15)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Ballast:"
        '
        'coPlane2
        '
        Me.coPlane2.FormattingEnabled = True
        Me.coPlane2.Location = New System.Drawing.Point(284, 13)
        Me.coPlane2.Name = "coPlane2"
        Me.coPlane2.Size = New System.Drawing.Size(108, 23)
        Me.coPlane2.TabIndex = 2
        '
        'coPlane1
        '
        Me.coPlane1.FormattingEnabled = True
        Me.coPlane1.Location = New System.Drawing.Point(108, 13)
        Me.coPlane1.Name = "coPlane1"
        Me.coPlane1.Size = New System.Drawing.Size(108, 23)
        Me.coPlane1.TabIndex = 1
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(14, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 15)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Type:"
        '
        'ErrProv
        '
        Me.ErrProv.ContainerControl = Me
        '
        'btnCopyClimbrate
        '
        Me.btnCopyClimbrate.Location = New System.Drawing.Point(339, 76)
        Me.btnCopyClimbrate.Name = "btnCopyClimbrate"
        Me.btnCopyClimbrate.Size = New System.Drawing.Size(118, 24)
        Me.btnCopyClimbrate.TabIndex = 5
        Me.btnCopyClimbrate.Text = "Copy Climbrate"
        Me.btnCopyClimbrate.UseVisualStyleBackColor = True
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Cyan
        Me.lblMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(96, 259)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(285, 17)
        Me.lblMessage.TabIndex = 48
        Me.lblMessage.Text = "One of the planes needs no climb!"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblMessage.Visible = False
        '
        'btnCalculate
        '
        Me.btnCalculate.Location = New System.Drawing.Point(339, 40)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(118, 24)
        Me.btnCalculate.TabIndex = 6
        Me.btnCalculate.Text = "Calculate"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'frmBallastCalculator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(497, 539)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.btnCopyClimbrate)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBallastCalculator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ballast Calculator"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.ErrProv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtVm As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtWind As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDist As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents coBallast1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents coPlane2 As System.Windows.Forms.ComboBox
    Friend WithEvents coPlane1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents coBallast2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCR1 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCR2 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblVs2 As System.Windows.Forms.Label
    Friend WithEvents lblVs1 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblVopt2 As System.Windows.Forms.Label
    Friend WithEvents lblVopt1 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtFL As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblSpeed2 As System.Windows.Forms.Label
    Friend WithEvents lblSpeed1 As System.Windows.Forms.Label
    Friend WithEvents lblTtotal2 As System.Windows.Forms.Label
    Friend WithEvents lblTtotal1 As System.Windows.Forms.Label
    Friend WithEvents lblTGlide2 As System.Windows.Forms.Label
    Friend WithEvents lblTGlide1 As System.Windows.Forms.Label
    Friend WithEvents lblTCircle2 As System.Windows.Forms.Label
    Friend WithEvents lblTCircle1 As System.Windows.Forms.Label
    Friend WithEvents ErrProv As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblSec2 As System.Windows.Forms.Label
    Friend WithEvents lblWin2 As System.Windows.Forms.Label
    Friend WithEvents lblSec1 As System.Windows.Forms.Label
    Friend WithEvents lblWin1 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents btnCopyClimbrate As System.Windows.Forms.Button
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
End Class
