<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.ImgStSpChrono = New System.Windows.Forms.PictureBox
        Me.PictMasque = New System.Windows.Forms.Label
        Me.ImgChrono = New System.Windows.Forms.PictureBox
        Me.LblHorloge = New System.Windows.Forms.Label
        Me.ImgQuit = New System.Windows.Forms.PictureBox
        Me.ImgInit = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.BtnDebut = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ImaTO15 = New System.Windows.Forms.PictureBox
        Me.ImaTO14 = New System.Windows.Forms.PictureBox
        Me.ImaTO13 = New System.Windows.Forms.PictureBox
        Me.ImaTO12 = New System.Windows.Forms.PictureBox
        Me.ImaTO11 = New System.Windows.Forms.PictureBox
        Me.LblNomJou1 = New System.Windows.Forms.Label
        Me.LblScore1 = New System.Windows.Forms.Label
        Me.ImaJou1 = New System.Windows.Forms.PictureBox
        Me.ImaFlag1 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ImaTO25 = New System.Windows.Forms.PictureBox
        Me.ImaTO24 = New System.Windows.Forms.PictureBox
        Me.ImaTO23 = New System.Windows.Forms.PictureBox
        Me.ImaTO22 = New System.Windows.Forms.PictureBox
        Me.ImaTO21 = New System.Windows.Forms.PictureBox
        Me.LblScore2 = New System.Windows.Forms.Label
        Me.ImaJou2 = New System.Windows.Forms.PictureBox
        Me.LblNomJou2 = New System.Windows.Forms.Label
        Me.ImaFlag2 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ImaTO35 = New System.Windows.Forms.PictureBox
        Me.ImaTO34 = New System.Windows.Forms.PictureBox
        Me.ImaTO33 = New System.Windows.Forms.PictureBox
        Me.ImaTO32 = New System.Windows.Forms.PictureBox
        Me.ImaTO31 = New System.Windows.Forms.PictureBox
        Me.LblScore3 = New System.Windows.Forms.Label
        Me.ImaJou3 = New System.Windows.Forms.PictureBox
        Me.LblNomJou3 = New System.Windows.Forms.Label
        Me.ImaFlag3 = New System.Windows.Forms.PictureBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.ImaTO45 = New System.Windows.Forms.PictureBox
        Me.ImaTO44 = New System.Windows.Forms.PictureBox
        Me.ImaTO43 = New System.Windows.Forms.PictureBox
        Me.ImaTO42 = New System.Windows.Forms.PictureBox
        Me.ImaTO41 = New System.Windows.Forms.PictureBox
        Me.LblScore4 = New System.Windows.Forms.Label
        Me.ImaJou4 = New System.Windows.Forms.PictureBox
        Me.LblNomJou4 = New System.Windows.Forms.Label
        Me.ImaFlag4 = New System.Windows.Forms.PictureBox
        Me.LblNbPoin = New System.Windows.Forms.Label
        Me.ImgRazChrono = New System.Windows.Forms.PictureBox
        Me.LblTimTO = New System.Windows.Forms.Label
        Me.ImgMoinsUn = New System.Windows.Forms.PictureBox
        Me.ImgPlusUn = New System.Windows.Forms.PictureBox
        Me.PctValid = New System.Windows.Forms.PictureBox
        CType(Me.ImgStSpChrono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChrono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgInit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.ImaTO15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaJou1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaFlag1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.ImaTO25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaJou2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaFlag2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.ImaTO35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaJou3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaFlag3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.ImaTO45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaTO41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaJou4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaFlag4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgRazChrono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMoinsUn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlusUn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PctValid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(256, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(183, 41)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        '
        'ImgStSpChrono
        '
        Me.ImgStSpChrono.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgStSpChrono.Location = New System.Drawing.Point(118, 575)
        Me.ImgStSpChrono.Name = "ImgStSpChrono"
        Me.ImgStSpChrono.Size = New System.Drawing.Size(52, 30)
        Me.ImgStSpChrono.TabIndex = 11
        Me.ImgStSpChrono.TabStop = False
        '
        'PictMasque
        '
        Me.PictMasque.Location = New System.Drawing.Point(242, 395)
        Me.PictMasque.Margin = New System.Windows.Forms.Padding(0)
        Me.PictMasque.Name = "PictMasque"
        Me.PictMasque.Size = New System.Drawing.Size(39, 20)
        Me.PictMasque.TabIndex = 10
        Me.PictMasque.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImgChrono
        '
        Me.ImgChrono.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ImgChrono.Location = New System.Drawing.Point(324, 559)
        Me.ImgChrono.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgChrono.Name = "ImgChrono"
        Me.ImgChrono.Size = New System.Drawing.Size(452, 36)
        Me.ImgChrono.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgChrono.TabIndex = 9
        Me.ImgChrono.TabStop = False
        '
        'LblHorloge
        '
        Me.LblHorloge.AutoEllipsis = True
        Me.LblHorloge.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblHorloge.Location = New System.Drawing.Point(521, 47)
        Me.LblHorloge.Margin = New System.Windows.Forms.Padding(0)
        Me.LblHorloge.Name = "LblHorloge"
        Me.LblHorloge.Size = New System.Drawing.Size(128, 45)
        Me.LblHorloge.TabIndex = 8
        Me.LblHorloge.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgQuit
        '
        Me.ImgQuit.Location = New System.Drawing.Point(984, 574)
        Me.ImgQuit.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgQuit.Name = "ImgQuit"
        Me.ImgQuit.Size = New System.Drawing.Size(63, 21)
        Me.ImgQuit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgQuit.TabIndex = 7
        Me.ImgQuit.TabStop = False
        '
        'ImgInit
        '
        Me.ImgInit.Location = New System.Drawing.Point(209, 575)
        Me.ImgInit.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgInit.Name = "ImgInit"
        Me.ImgInit.Size = New System.Drawing.Size(54, 20)
        Me.ImgInit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgInit.TabIndex = 6
        Me.ImgInit.TabStop = False
        '
        'Timer1
        '
        '
        'Timer2
        '
        '
        'BtnDebut
        '
        Me.BtnDebut.Location = New System.Drawing.Point(1095, 20)
        Me.BtnDebut.Name = "BtnDebut"
        Me.BtnDebut.Size = New System.Drawing.Size(106, 37)
        Me.BtnDebut.TabIndex = 12
        Me.BtnDebut.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ImaTO15)
        Me.Panel1.Controls.Add(Me.ImaTO14)
        Me.Panel1.Controls.Add(Me.ImaTO13)
        Me.Panel1.Controls.Add(Me.ImaTO12)
        Me.Panel1.Controls.Add(Me.ImaTO11)
        Me.Panel1.Controls.Add(Me.LblNomJou1)
        Me.Panel1.Controls.Add(Me.LblScore1)
        Me.Panel1.Controls.Add(Me.ImaJou1)
        Me.Panel1.Controls.Add(Me.ImaFlag1)
        Me.Panel1.Location = New System.Drawing.Point(80, 63)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(388, 235)
        Me.Panel1.TabIndex = 13
        '
        'ImaTO15
        '
        Me.ImaTO15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO15.Location = New System.Drawing.Point(224, 153)
        Me.ImaTO15.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO15.Name = "ImaTO15"
        Me.ImaTO15.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO15.TabIndex = 27
        Me.ImaTO15.TabStop = False
        '
        'ImaTO14
        '
        Me.ImaTO14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO14.Location = New System.Drawing.Point(224, 111)
        Me.ImaTO14.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO14.Name = "ImaTO14"
        Me.ImaTO14.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO14.TabIndex = 26
        Me.ImaTO14.TabStop = False
        '
        'ImaTO13
        '
        Me.ImaTO13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO13.Location = New System.Drawing.Point(224, 86)
        Me.ImaTO13.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO13.Name = "ImaTO13"
        Me.ImaTO13.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO13.TabIndex = 25
        Me.ImaTO13.TabStop = False
        '
        'ImaTO12
        '
        Me.ImaTO12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO12.Location = New System.Drawing.Point(233, 49)
        Me.ImaTO12.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO12.Name = "ImaTO12"
        Me.ImaTO12.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO12.TabIndex = 24
        Me.ImaTO12.TabStop = False
        '
        'ImaTO11
        '
        Me.ImaTO11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO11.Location = New System.Drawing.Point(233, 13)
        Me.ImaTO11.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO11.Name = "ImaTO11"
        Me.ImaTO11.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO11.TabIndex = 23
        Me.ImaTO11.TabStop = False
        '
        'LblNomJou1
        '
        Me.LblNomJou1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNomJou1.Location = New System.Drawing.Point(111, 21)
        Me.LblNomJou1.Name = "LblNomJou1"
        Me.LblNomJou1.Size = New System.Drawing.Size(90, 28)
        Me.LblNomJou1.TabIndex = 22
        Me.LblNomJou1.Text = "Nom1"
        Me.LblNomJou1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblScore1
        '
        Me.LblScore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblScore1.Location = New System.Drawing.Point(272, 112)
        Me.LblScore1.Name = "LblScore1"
        Me.LblScore1.Size = New System.Drawing.Size(101, 110)
        Me.LblScore1.TabIndex = 3
        Me.LblScore1.Text = "000"
        Me.LblScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImaJou1
        '
        Me.ImaJou1.Location = New System.Drawing.Point(62, 86)
        Me.ImaJou1.Name = "ImaJou1"
        Me.ImaJou1.Size = New System.Drawing.Size(105, 103)
        Me.ImaJou1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaJou1.TabIndex = 2
        Me.ImaJou1.TabStop = False
        '
        'ImaFlag1
        '
        Me.ImaFlag1.Location = New System.Drawing.Point(30, 21)
        Me.ImaFlag1.Name = "ImaFlag1"
        Me.ImaFlag1.Size = New System.Drawing.Size(69, 53)
        Me.ImaFlag1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaFlag1.TabIndex = 0
        Me.ImaFlag1.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ImaTO25)
        Me.Panel2.Controls.Add(Me.ImaTO24)
        Me.Panel2.Controls.Add(Me.ImaTO23)
        Me.Panel2.Controls.Add(Me.ImaTO22)
        Me.Panel2.Controls.Add(Me.ImaTO21)
        Me.Panel2.Controls.Add(Me.LblScore2)
        Me.Panel2.Controls.Add(Me.ImaJou2)
        Me.Panel2.Controls.Add(Me.LblNomJou2)
        Me.Panel2.Controls.Add(Me.ImaFlag2)
        Me.Panel2.Location = New System.Drawing.Point(716, 62)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(388, 236)
        Me.Panel2.TabIndex = 14
        '
        'ImaTO25
        '
        Me.ImaTO25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO25.Location = New System.Drawing.Point(170, 176)
        Me.ImaTO25.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO25.Name = "ImaTO25"
        Me.ImaTO25.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO25.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO25.TabIndex = 32
        Me.ImaTO25.TabStop = False
        '
        'ImaTO24
        '
        Me.ImaTO24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO24.Location = New System.Drawing.Point(170, 134)
        Me.ImaTO24.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO24.Name = "ImaTO24"
        Me.ImaTO24.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO24.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO24.TabIndex = 31
        Me.ImaTO24.TabStop = False
        '
        'ImaTO23
        '
        Me.ImaTO23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO23.Location = New System.Drawing.Point(170, 109)
        Me.ImaTO23.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO23.Name = "ImaTO23"
        Me.ImaTO23.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO23.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO23.TabIndex = 30
        Me.ImaTO23.TabStop = False
        '
        'ImaTO22
        '
        Me.ImaTO22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO22.Location = New System.Drawing.Point(179, 72)
        Me.ImaTO22.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO22.Name = "ImaTO22"
        Me.ImaTO22.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO22.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO22.TabIndex = 29
        Me.ImaTO22.TabStop = False
        '
        'ImaTO21
        '
        Me.ImaTO21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO21.Location = New System.Drawing.Point(179, 36)
        Me.ImaTO21.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO21.Name = "ImaTO21"
        Me.ImaTO21.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO21.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO21.TabIndex = 28
        Me.ImaTO21.TabStop = False
        '
        'LblScore2
        '
        Me.LblScore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblScore2.Location = New System.Drawing.Point(273, 17)
        Me.LblScore2.Name = "LblScore2"
        Me.LblScore2.Size = New System.Drawing.Size(101, 110)
        Me.LblScore2.TabIndex = 4
        Me.LblScore2.Text = "0"
        Me.LblScore2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImaJou2
        '
        Me.ImaJou2.Location = New System.Drawing.Point(37, 76)
        Me.ImaJou2.Name = "ImaJou2"
        Me.ImaJou2.Size = New System.Drawing.Size(105, 103)
        Me.ImaJou2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaJou2.TabIndex = 3
        Me.ImaJou2.TabStop = False
        '
        'LblNomJou2
        '
        Me.LblNomJou2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNomJou2.Location = New System.Drawing.Point(118, 22)
        Me.LblNomJou2.Name = "LblNomJou2"
        Me.LblNomJou2.Size = New System.Drawing.Size(120, 28)
        Me.LblNomJou2.TabIndex = 2
        Me.LblNomJou2.Text = "Nom2"
        Me.LblNomJou2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImaFlag2
        '
        Me.ImaFlag2.Location = New System.Drawing.Point(37, 17)
        Me.ImaFlag2.Name = "ImaFlag2"
        Me.ImaFlag2.Size = New System.Drawing.Size(69, 53)
        Me.ImaFlag2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaFlag2.TabIndex = 0
        Me.ImaFlag2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ImaTO35)
        Me.Panel3.Controls.Add(Me.ImaTO34)
        Me.Panel3.Controls.Add(Me.ImaTO33)
        Me.Panel3.Controls.Add(Me.ImaTO32)
        Me.Panel3.Controls.Add(Me.ImaTO31)
        Me.Panel3.Controls.Add(Me.LblScore3)
        Me.Panel3.Controls.Add(Me.ImaJou3)
        Me.Panel3.Controls.Add(Me.LblNomJou3)
        Me.Panel3.Controls.Add(Me.ImaFlag3)
        Me.Panel3.Location = New System.Drawing.Point(80, 305)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(388, 221)
        Me.Panel3.TabIndex = 15
        '
        'ImaTO35
        '
        Me.ImaTO35.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO35.Location = New System.Drawing.Point(170, 168)
        Me.ImaTO35.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO35.Name = "ImaTO35"
        Me.ImaTO35.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO35.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO35.TabIndex = 32
        Me.ImaTO35.TabStop = False
        '
        'ImaTO34
        '
        Me.ImaTO34.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO34.Location = New System.Drawing.Point(170, 126)
        Me.ImaTO34.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO34.Name = "ImaTO34"
        Me.ImaTO34.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO34.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO34.TabIndex = 31
        Me.ImaTO34.TabStop = False
        '
        'ImaTO33
        '
        Me.ImaTO33.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO33.Location = New System.Drawing.Point(170, 101)
        Me.ImaTO33.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO33.Name = "ImaTO33"
        Me.ImaTO33.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO33.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO33.TabIndex = 30
        Me.ImaTO33.TabStop = False
        '
        'ImaTO32
        '
        Me.ImaTO32.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO32.Location = New System.Drawing.Point(179, 64)
        Me.ImaTO32.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO32.Name = "ImaTO32"
        Me.ImaTO32.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO32.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO32.TabIndex = 29
        Me.ImaTO32.TabStop = False
        '
        'ImaTO31
        '
        Me.ImaTO31.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO31.Location = New System.Drawing.Point(179, 28)
        Me.ImaTO31.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO31.Name = "ImaTO31"
        Me.ImaTO31.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO31.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO31.TabIndex = 28
        Me.ImaTO31.TabStop = False
        '
        'LblScore3
        '
        Me.LblScore3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblScore3.Location = New System.Drawing.Point(224, 59)
        Me.LblScore3.Name = "LblScore3"
        Me.LblScore3.Size = New System.Drawing.Size(101, 110)
        Me.LblScore3.TabIndex = 4
        Me.LblScore3.Text = "0"
        Me.LblScore3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImaJou3
        '
        Me.ImaJou3.Location = New System.Drawing.Point(37, 90)
        Me.ImaJou3.Name = "ImaJou3"
        Me.ImaJou3.Size = New System.Drawing.Size(105, 103)
        Me.ImaJou3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaJou3.TabIndex = 3
        Me.ImaJou3.TabStop = False
        '
        'LblNomJou3
        '
        Me.LblNomJou3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNomJou3.Location = New System.Drawing.Point(129, 11)
        Me.LblNomJou3.Name = "LblNomJou3"
        Me.LblNomJou3.Size = New System.Drawing.Size(167, 28)
        Me.LblNomJou3.TabIndex = 2
        Me.LblNomJou3.Text = "Nom3"
        Me.LblNomJou3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImaFlag3
        '
        Me.ImaFlag3.Location = New System.Drawing.Point(37, 31)
        Me.ImaFlag3.Name = "ImaFlag3"
        Me.ImaFlag3.Size = New System.Drawing.Size(69, 53)
        Me.ImaFlag3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaFlag3.TabIndex = 0
        Me.ImaFlag3.TabStop = False
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ImaTO45)
        Me.Panel4.Controls.Add(Me.ImaTO44)
        Me.Panel4.Controls.Add(Me.ImaTO43)
        Me.Panel4.Controls.Add(Me.ImaTO42)
        Me.Panel4.Controls.Add(Me.ImaTO41)
        Me.Panel4.Controls.Add(Me.LblScore4)
        Me.Panel4.Controls.Add(Me.ImaJou4)
        Me.Panel4.Controls.Add(Me.LblNomJou4)
        Me.Panel4.Controls.Add(Me.ImaFlag4)
        Me.Panel4.Location = New System.Drawing.Point(716, 316)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(388, 210)
        Me.Panel4.TabIndex = 16
        '
        'ImaTO45
        '
        Me.ImaTO45.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO45.Location = New System.Drawing.Point(170, 163)
        Me.ImaTO45.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO45.Name = "ImaTO45"
        Me.ImaTO45.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO45.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO45.TabIndex = 32
        Me.ImaTO45.TabStop = False
        '
        'ImaTO44
        '
        Me.ImaTO44.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO44.Location = New System.Drawing.Point(170, 121)
        Me.ImaTO44.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO44.Name = "ImaTO44"
        Me.ImaTO44.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO44.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO44.TabIndex = 31
        Me.ImaTO44.TabStop = False
        '
        'ImaTO43
        '
        Me.ImaTO43.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO43.Location = New System.Drawing.Point(170, 96)
        Me.ImaTO43.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO43.Name = "ImaTO43"
        Me.ImaTO43.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO43.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO43.TabIndex = 30
        Me.ImaTO43.TabStop = False
        '
        'ImaTO42
        '
        Me.ImaTO42.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO42.Location = New System.Drawing.Point(179, 59)
        Me.ImaTO42.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO42.Name = "ImaTO42"
        Me.ImaTO42.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO42.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO42.TabIndex = 29
        Me.ImaTO42.TabStop = False
        '
        'ImaTO41
        '
        Me.ImaTO41.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImaTO41.Location = New System.Drawing.Point(179, 23)
        Me.ImaTO41.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaTO41.Name = "ImaTO41"
        Me.ImaTO41.Size = New System.Drawing.Size(39, 25)
        Me.ImaTO41.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaTO41.TabIndex = 28
        Me.ImaTO41.TabStop = False
        '
        'LblScore4
        '
        Me.LblScore4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblScore4.Location = New System.Drawing.Point(258, 43)
        Me.LblScore4.Name = "LblScore4"
        Me.LblScore4.Size = New System.Drawing.Size(101, 110)
        Me.LblScore4.TabIndex = 4
        Me.LblScore4.Text = "0"
        Me.LblScore4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImaJou4
        '
        Me.ImaJou4.Location = New System.Drawing.Point(37, 79)
        Me.ImaJou4.Name = "ImaJou4"
        Me.ImaJou4.Size = New System.Drawing.Size(105, 103)
        Me.ImaJou4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaJou4.TabIndex = 3
        Me.ImaJou4.TabStop = False
        '
        'LblNomJou4
        '
        Me.LblNomJou4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblNomJou4.Location = New System.Drawing.Point(118, 15)
        Me.LblNomJou4.Name = "LblNomJou4"
        Me.LblNomJou4.Size = New System.Drawing.Size(167, 28)
        Me.LblNomJou4.TabIndex = 2
        Me.LblNomJou4.Text = "Nom4"
        Me.LblNomJou4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ImaFlag4
        '
        Me.ImaFlag4.Location = New System.Drawing.Point(26, 6)
        Me.ImaFlag4.Name = "ImaFlag4"
        Me.ImaFlag4.Size = New System.Drawing.Size(69, 53)
        Me.ImaFlag4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImaFlag4.TabIndex = 0
        Me.ImaFlag4.TabStop = False
        '
        'LblNbPoin
        '
        Me.LblNbPoin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNbPoin.Location = New System.Drawing.Point(526, 168)
        Me.LblNbPoin.Name = "LblNbPoin"
        Me.LblNbPoin.Size = New System.Drawing.Size(142, 52)
        Me.LblNbPoin.TabIndex = 17
        Me.LblNbPoin.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgRazChrono
        '
        Me.ImgRazChrono.Location = New System.Drawing.Point(38, 566)
        Me.ImgRazChrono.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgRazChrono.Name = "ImgRazChrono"
        Me.ImgRazChrono.Size = New System.Drawing.Size(31, 28)
        Me.ImgRazChrono.TabIndex = 18
        Me.ImgRazChrono.TabStop = False
        '
        'LblTimTO
        '
        Me.LblTimTO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTimTO.Location = New System.Drawing.Point(529, 419)
        Me.LblTimTO.Margin = New System.Windows.Forms.Padding(0)
        Me.LblTimTO.Name = "LblTimTO"
        Me.LblTimTO.Size = New System.Drawing.Size(108, 78)
        Me.LblTimTO.TabIndex = 19
        Me.LblTimTO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgMoinsUn
        '
        Me.ImgMoinsUn.Location = New System.Drawing.Point(521, 281)
        Me.ImgMoinsUn.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgMoinsUn.Name = "ImgMoinsUn"
        Me.ImgMoinsUn.Size = New System.Drawing.Size(42, 32)
        Me.ImgMoinsUn.TabIndex = 20
        Me.ImgMoinsUn.TabStop = False
        '
        'ImgPlusUn
        '
        Me.ImgPlusUn.Location = New System.Drawing.Point(611, 273)
        Me.ImgPlusUn.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgPlusUn.Name = "ImgPlusUn"
        Me.ImgPlusUn.Size = New System.Drawing.Size(57, 40)
        Me.ImgPlusUn.TabIndex = 21
        Me.ImgPlusUn.TabStop = False
        '
        'PctValid
        '
        Me.PctValid.Location = New System.Drawing.Point(572, 346)
        Me.PctValid.Margin = New System.Windows.Forms.Padding(0)
        Me.PctValid.Name = "PctValid"
        Me.PctValid.Size = New System.Drawing.Size(39, 23)
        Me.PctValid.TabIndex = 22
        Me.PctValid.TabStop = False
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1223, 627)
        Me.ControlBox = False
        Me.Controls.Add(Me.PctValid)
        Me.Controls.Add(Me.ImgPlusUn)
        Me.Controls.Add(Me.ImgMoinsUn)
        Me.Controls.Add(Me.LblTimTO)
        Me.Controls.Add(Me.ImgRazChrono)
        Me.Controls.Add(Me.LblNbPoin)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnDebut)
        Me.Controls.Add(Me.ImgStSpChrono)
        Me.Controls.Add(Me.PictMasque)
        Me.Controls.Add(Me.ImgChrono)
        Me.Controls.Add(Me.LblHorloge)
        Me.Controls.Add(Me.ImgQuit)
        Me.Controls.Add(Me.ImgInit)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form2"
        Me.Text = "Form2"
        CType(Me.ImgStSpChrono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChrono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgInit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.ImaTO15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaJou1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaFlag1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.ImaTO25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaJou2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaFlag2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.ImaTO35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaJou3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaFlag3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.ImaTO45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaTO41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaJou4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaFlag4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgRazChrono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMoinsUn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlusUn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PctValid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
   
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ImgStSpChrono As System.Windows.Forms.PictureBox
    Friend WithEvents PictMasque As System.Windows.Forms.Label
    Friend WithEvents ImgChrono As System.Windows.Forms.PictureBox
    Friend WithEvents LblHorloge As System.Windows.Forms.Label
    Friend WithEvents ImgQuit As System.Windows.Forms.PictureBox
    Friend WithEvents ImgInit As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents BtnDebut As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ImaFlag1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ImaFlag2 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ImaFlag3 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ImaFlag4 As System.Windows.Forms.PictureBox
    Friend WithEvents LblNomJou2 As System.Windows.Forms.Label
    Friend WithEvents LblNomJou3 As System.Windows.Forms.Label
    Friend WithEvents LblNomJou4 As System.Windows.Forms.Label
    Friend WithEvents ImaJou1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaJou2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaJou3 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaJou4 As System.Windows.Forms.PictureBox
    Friend WithEvents LblScore1 As System.Windows.Forms.Label
    Friend WithEvents LblScore2 As System.Windows.Forms.Label
    Friend WithEvents LblScore3 As System.Windows.Forms.Label
    Friend WithEvents LblScore4 As System.Windows.Forms.Label
    Friend WithEvents LblNomJou1 As System.Windows.Forms.Label
    Friend WithEvents ImaTO15 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO14 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO13 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO12 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO11 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO25 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO24 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO23 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO22 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO21 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO35 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO34 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO33 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO32 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO31 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO45 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO44 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO43 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO42 As System.Windows.Forms.PictureBox
    Friend WithEvents ImaTO41 As System.Windows.Forms.PictureBox
    Friend WithEvents LblNbPoin As System.Windows.Forms.Label
    Friend WithEvents ImgRazChrono As System.Windows.Forms.PictureBox
    Friend WithEvents LblTimTO As System.Windows.Forms.Label
    Friend WithEvents ImgMoinsUn As System.Windows.Forms.PictureBox
    Friend WithEvents ImgPlusUn As System.Windows.Forms.PictureBox
    Friend WithEvents PctValid As System.Windows.Forms.PictureBox
End Class
