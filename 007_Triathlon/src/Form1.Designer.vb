<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
    Me.components = New System.ComponentModel.Container()
    Me.LblSco12 = New System.Windows.Forms.Label()
    Me.LblNom11 = New System.Windows.Forms.Label()
    Me.LblNom12 = New System.Windows.Forms.Label()
    Me.LblNom13 = New System.Windows.Forms.Label()
    Me.LblNom21 = New System.Windows.Forms.Label()
    Me.LblNom22 = New System.Windows.Forms.Label()
    Me.LblNom23 = New System.Windows.Forms.Label()
    Me.LblDist11 = New System.Windows.Forms.Label()
    Me.LblDist12 = New System.Windows.Forms.Label()
    Me.LblDist13 = New System.Windows.Forms.Label()
    Me.LblDist21 = New System.Windows.Forms.Label()
    Me.LblDist22 = New System.Windows.Forms.Label()
    Me.LblDist23 = New System.Windows.Forms.Label()
    Me.CboBox2 = New System.Windows.Forms.ComboBox()
    Me.CboBox3 = New System.Windows.Forms.ComboBox()
    Me.ImgQuit = New System.Windows.Forms.PictureBox()
    Me.ImgInit = New System.Windows.Forms.PictureBox()
    Me.ImgMoins = New System.Windows.Forms.PictureBox()
    Me.ImgPlus = New System.Windows.Forms.PictureBox()
    Me.LblSco11 = New System.Windows.Forms.Label()
    Me.LblSco13 = New System.Windows.Forms.Label()
    Me.LblSco21 = New System.Windows.Forms.Label()
    Me.LblEncour = New System.Windows.Forms.Label()
    Me.LblSco23 = New System.Windows.Forms.Label()
    Me.LblSco22 = New System.Windows.Forms.Label()
    Me.CboBox1 = New System.Windows.Forms.ComboBox()
    Me.ImgSwap = New System.Windows.Forms.PictureBox()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
    Me.ImgClavier = New System.Windows.Forms.PictureBox()
    Me.TxtBoxNom = New System.Windows.Forms.TextBox()
    Me.TxtBoxDist = New System.Windows.Forms.TextBox()
    Me.LblReprise11 = New System.Windows.Forms.Label()
    Me.LblReprise21 = New System.Windows.Forms.Label()
    Me.LblReprise12 = New System.Windows.Forms.Label()
    Me.LblReprise22 = New System.Windows.Forms.Label()
    Me.LblReprise13 = New System.Windows.Forms.Label()
    Me.LblReprise23 = New System.Windows.Forms.Label()
    Me.LblMoyenne11 = New System.Windows.Forms.Label()
    Me.LblMoyenne21 = New System.Windows.Forms.Label()
    Me.LblMoyenne12 = New System.Windows.Forms.Label()
    Me.LblMoyenne22 = New System.Windows.Forms.Label()
    Me.LblMoyenne13 = New System.Windows.Forms.Label()
    Me.LblMoyenne23 = New System.Windows.Forms.Label()
    Me.ImgBlanc = New System.Windows.Forms.PictureBox()
    Me.ImgJaune = New System.Windows.Forms.PictureBox()
    Me.LblCorrige = New System.Windows.Forms.Label()
    Me.ImaValid = New System.Windows.Forms.PictureBox()
    CType(Me.ImgQuit, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ImgInit, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ImgMoins, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ImgPlus, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ImgSwap, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ImgClavier, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ImgBlanc, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ImgJaune, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ImaValid, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'LblSco12
    '
    Me.LblSco12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblSco12.Location = New System.Drawing.Point(434, 62)
    Me.LblSco12.Margin = New System.Windows.Forms.Padding(0)
    Me.LblSco12.Name = "LblSco12"
    Me.LblSco12.Size = New System.Drawing.Size(211, 112)
    Me.LblSco12.TabIndex = 1
    Me.LblSco12.Text = "00"
    Me.LblSco12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblNom11
    '
    Me.LblNom11.Location = New System.Drawing.Point(88, 28)
    Me.LblNom11.Margin = New System.Windows.Forms.Padding(0)
    Me.LblNom11.Name = "LblNom11"
    Me.LblNom11.Size = New System.Drawing.Size(231, 21)
    Me.LblNom11.TabIndex = 10
    Me.LblNom11.Text = "Nom 1"
    Me.LblNom11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblNom12
    '
    Me.LblNom12.Location = New System.Drawing.Point(417, 28)
    Me.LblNom12.Margin = New System.Windows.Forms.Padding(0)
    Me.LblNom12.Name = "LblNom12"
    Me.LblNom12.Size = New System.Drawing.Size(231, 21)
    Me.LblNom12.TabIndex = 11
    Me.LblNom12.Text = "Nom 2"
    Me.LblNom12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblNom13
    '
    Me.LblNom13.Location = New System.Drawing.Point(766, 28)
    Me.LblNom13.Margin = New System.Windows.Forms.Padding(0)
    Me.LblNom13.Name = "LblNom13"
    Me.LblNom13.Size = New System.Drawing.Size(231, 21)
    Me.LblNom13.TabIndex = 12
    Me.LblNom13.Text = "Nom 3"
    Me.LblNom13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblNom21
    '
    Me.LblNom21.Location = New System.Drawing.Point(74, 308)
    Me.LblNom21.Margin = New System.Windows.Forms.Padding(0)
    Me.LblNom21.Name = "LblNom21"
    Me.LblNom21.Size = New System.Drawing.Size(231, 21)
    Me.LblNom21.TabIndex = 13
    Me.LblNom21.Text = "Nom 1"
    Me.LblNom21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblNom22
    '
    Me.LblNom22.Location = New System.Drawing.Point(408, 308)
    Me.LblNom22.Margin = New System.Windows.Forms.Padding(0)
    Me.LblNom22.Name = "LblNom22"
    Me.LblNom22.Size = New System.Drawing.Size(231, 21)
    Me.LblNom22.TabIndex = 14
    Me.LblNom22.Text = "Nom 2"
    Me.LblNom22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblNom23
    '
    Me.LblNom23.Location = New System.Drawing.Point(744, 308)
    Me.LblNom23.Margin = New System.Windows.Forms.Padding(0)
    Me.LblNom23.Name = "LblNom23"
    Me.LblNom23.Size = New System.Drawing.Size(231, 21)
    Me.LblNom23.TabIndex = 15
    Me.LblNom23.Text = "Nom 3"
    Me.LblNom23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblDist11
    '
    Me.LblDist11.Location = New System.Drawing.Point(331, 32)
    Me.LblDist11.Margin = New System.Windows.Forms.Padding(0)
    Me.LblDist11.Name = "LblDist11"
    Me.LblDist11.Size = New System.Drawing.Size(43, 21)
    Me.LblDist11.TabIndex = 17
    Me.LblDist11.Text = "00"
    Me.LblDist11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblDist12
    '
    Me.LblDist12.Location = New System.Drawing.Point(648, 32)
    Me.LblDist12.Margin = New System.Windows.Forms.Padding(0)
    Me.LblDist12.Name = "LblDist12"
    Me.LblDist12.Size = New System.Drawing.Size(43, 21)
    Me.LblDist12.TabIndex = 18
    Me.LblDist12.Text = "00"
    Me.LblDist12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblDist13
    '
    Me.LblDist13.Location = New System.Drawing.Point(1015, 32)
    Me.LblDist13.Margin = New System.Windows.Forms.Padding(0)
    Me.LblDist13.Name = "LblDist13"
    Me.LblDist13.Size = New System.Drawing.Size(43, 21)
    Me.LblDist13.TabIndex = 19
    Me.LblDist13.Text = "00"
    Me.LblDist13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblDist21
    '
    Me.LblDist21.Location = New System.Drawing.Point(305, 301)
    Me.LblDist21.Margin = New System.Windows.Forms.Padding(0)
    Me.LblDist21.Name = "LblDist21"
    Me.LblDist21.Size = New System.Drawing.Size(43, 21)
    Me.LblDist21.TabIndex = 20
    Me.LblDist21.Text = "00"
    Me.LblDist21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblDist22
    '
    Me.LblDist22.Location = New System.Drawing.Point(641, 308)
    Me.LblDist22.Margin = New System.Windows.Forms.Padding(0)
    Me.LblDist22.Name = "LblDist22"
    Me.LblDist22.Size = New System.Drawing.Size(43, 21)
    Me.LblDist22.TabIndex = 21
    Me.LblDist22.Text = "00"
    Me.LblDist22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblDist23
    '
    Me.LblDist23.Location = New System.Drawing.Point(975, 301)
    Me.LblDist23.Margin = New System.Windows.Forms.Padding(0)
    Me.LblDist23.Name = "LblDist23"
    Me.LblDist23.Size = New System.Drawing.Size(43, 21)
    Me.LblDist23.TabIndex = 22
    Me.LblDist23.Text = "00"
    Me.LblDist23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'CboBox2
    '
    Me.CboBox2.FormattingEnabled = True
    Me.CboBox2.Location = New System.Drawing.Point(446, 223)
    Me.CboBox2.Margin = New System.Windows.Forms.Padding(0)
    Me.CboBox2.Name = "CboBox2"
    Me.CboBox2.Size = New System.Drawing.Size(188, 24)
    Me.CboBox2.TabIndex = 24
    '
    'CboBox3
    '
    Me.CboBox3.FormattingEnabled = True
    Me.CboBox3.Location = New System.Drawing.Point(798, 223)
    Me.CboBox3.Margin = New System.Windows.Forms.Padding(0)
    Me.CboBox3.Name = "CboBox3"
    Me.CboBox3.Size = New System.Drawing.Size(188, 24)
    Me.CboBox3.TabIndex = 25
    '
    'ImgQuit
    '
    Me.ImgQuit.Location = New System.Drawing.Point(26, 434)
    Me.ImgQuit.Margin = New System.Windows.Forms.Padding(0)
    Me.ImgQuit.Name = "ImgQuit"
    Me.ImgQuit.Size = New System.Drawing.Size(68, 21)
    Me.ImgQuit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.ImgQuit.TabIndex = 27
    Me.ImgQuit.TabStop = False
    '
    'ImgInit
    '
    Me.ImgInit.Location = New System.Drawing.Point(1036, 434)
    Me.ImgInit.Margin = New System.Windows.Forms.Padding(0)
    Me.ImgInit.Name = "ImgInit"
    Me.ImgInit.Size = New System.Drawing.Size(68, 21)
    Me.ImgInit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.ImgInit.TabIndex = 28
    Me.ImgInit.TabStop = False
    '
    'ImgMoins
    '
    Me.ImgMoins.Location = New System.Drawing.Point(395, 440)
    Me.ImgMoins.Margin = New System.Windows.Forms.Padding(0)
    Me.ImgMoins.Name = "ImgMoins"
    Me.ImgMoins.Size = New System.Drawing.Size(58, 30)
    Me.ImgMoins.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.ImgMoins.TabIndex = 29
    Me.ImgMoins.TabStop = False
    '
    'ImgPlus
    '
    Me.ImgPlus.Location = New System.Drawing.Point(679, 440)
    Me.ImgPlus.Margin = New System.Windows.Forms.Padding(0)
    Me.ImgPlus.Name = "ImgPlus"
    Me.ImgPlus.Size = New System.Drawing.Size(58, 30)
    Me.ImgPlus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.ImgPlus.TabIndex = 30
    Me.ImgPlus.TabStop = False
    '
    'LblSco11
    '
    Me.LblSco11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblSco11.Location = New System.Drawing.Point(108, 62)
    Me.LblSco11.Margin = New System.Windows.Forms.Padding(0)
    Me.LblSco11.Name = "LblSco11"
    Me.LblSco11.Size = New System.Drawing.Size(211, 112)
    Me.LblSco11.TabIndex = 0
    Me.LblSco11.Text = "00"
    Me.LblSco11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblSco13
    '
    Me.LblSco13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblSco13.Location = New System.Drawing.Point(775, 54)
    Me.LblSco13.Margin = New System.Windows.Forms.Padding(0)
    Me.LblSco13.Name = "LblSco13"
    Me.LblSco13.Size = New System.Drawing.Size(211, 112)
    Me.LblSco13.TabIndex = 31
    Me.LblSco13.Text = "00"
    Me.LblSco13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblSco21
    '
    Me.LblSco21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblSco21.Location = New System.Drawing.Point(108, 329)
    Me.LblSco21.Margin = New System.Windows.Forms.Padding(0)
    Me.LblSco21.Name = "LblSco21"
    Me.LblSco21.Size = New System.Drawing.Size(211, 112)
    Me.LblSco21.TabIndex = 32
    Me.LblSco21.Text = "00"
    Me.LblSco21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblEncour
    '
    Me.LblEncour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblEncour.Location = New System.Drawing.Point(484, 429)
    Me.LblEncour.Name = "LblEncour"
    Me.LblEncour.Size = New System.Drawing.Size(149, 61)
    Me.LblEncour.TabIndex = 33
    Me.LblEncour.Text = "00"
    Me.LblEncour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblSco23
    '
    Me.LblSco23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblSco23.Location = New System.Drawing.Point(775, 329)
    Me.LblSco23.Margin = New System.Windows.Forms.Padding(0)
    Me.LblSco23.Name = "LblSco23"
    Me.LblSco23.Size = New System.Drawing.Size(211, 112)
    Me.LblSco23.TabIndex = 34
    Me.LblSco23.Text = "00"
    Me.LblSco23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblSco22
    '
    Me.LblSco22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblSco22.Location = New System.Drawing.Point(434, 329)
    Me.LblSco22.Margin = New System.Windows.Forms.Padding(0)
    Me.LblSco22.Name = "LblSco22"
    Me.LblSco22.Size = New System.Drawing.Size(211, 112)
    Me.LblSco22.TabIndex = 35
    Me.LblSco22.Text = "00"
    Me.LblSco22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'CboBox1
    '
    Me.CboBox1.Location = New System.Drawing.Point(111, 218)
    Me.CboBox1.Margin = New System.Windows.Forms.Padding(0)
    Me.CboBox1.MaxDropDownItems = 1
    Me.CboBox1.Name = "CboBox1"
    Me.CboBox1.Size = New System.Drawing.Size(214, 24)
    Me.CboBox1.TabIndex = 36
    '
    'ImgSwap
    '
    Me.ImgSwap.Location = New System.Drawing.Point(124, 442)
    Me.ImgSwap.Margin = New System.Windows.Forms.Padding(0)
    Me.ImgSwap.Name = "ImgSwap"
    Me.ImgSwap.Size = New System.Drawing.Size(76, 31)
    Me.ImgSwap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.ImgSwap.TabIndex = 37
    Me.ImgSwap.TabStop = False
    '
    'Timer1
    '
    Me.Timer1.Interval = 1000
    '
    'Timer5
    '
    Me.Timer5.Interval = 1000
    '
    'ImgClavier
    '
    Me.ImgClavier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.ImgClavier.Location = New System.Drawing.Point(28, 33)
    Me.ImgClavier.Name = "ImgClavier"
    Me.ImgClavier.Size = New System.Drawing.Size(49, 29)
    Me.ImgClavier.TabIndex = 38
    Me.ImgClavier.TabStop = False
    '
    'TxtBoxNom
    '
    Me.TxtBoxNom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtBoxNom.Location = New System.Drawing.Point(724, 6)
    Me.TxtBoxNom.Margin = New System.Windows.Forms.Padding(0)
    Me.TxtBoxNom.Name = "TxtBoxNom"
    Me.TxtBoxNom.Size = New System.Drawing.Size(74, 22)
    Me.TxtBoxNom.TabIndex = 42
    Me.TxtBoxNom.Visible = False
    Me.TxtBoxNom.WordWrap = False
    '
    'TxtBoxDist
    '
    Me.TxtBoxDist.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.TxtBoxDist.Location = New System.Drawing.Point(838, 3)
    Me.TxtBoxDist.Margin = New System.Windows.Forms.Padding(0)
    Me.TxtBoxDist.Name = "TxtBoxDist"
    Me.TxtBoxDist.Size = New System.Drawing.Size(73, 22)
    Me.TxtBoxDist.TabIndex = 43
    Me.TxtBoxDist.Visible = False
    Me.TxtBoxDist.WordWrap = False
    '
    'LblReprise11
    '
    Me.LblReprise11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblReprise11.Location = New System.Drawing.Point(38, 222)
    Me.LblReprise11.Margin = New System.Windows.Forms.Padding(0)
    Me.LblReprise11.Name = "LblReprise11"
    Me.LblReprise11.Size = New System.Drawing.Size(38, 19)
    Me.LblReprise11.TabIndex = 44
    Me.LblReprise11.Text = "0"
    Me.LblReprise11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblReprise21
    '
    Me.LblReprise21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblReprise21.Location = New System.Drawing.Point(38, 257)
    Me.LblReprise21.Margin = New System.Windows.Forms.Padding(0)
    Me.LblReprise21.Name = "LblReprise21"
    Me.LblReprise21.Size = New System.Drawing.Size(38, 19)
    Me.LblReprise21.TabIndex = 45
    Me.LblReprise21.Text = "0"
    Me.LblReprise21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblReprise12
    '
    Me.LblReprise12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblReprise12.Location = New System.Drawing.Point(434, 190)
    Me.LblReprise12.Margin = New System.Windows.Forms.Padding(0)
    Me.LblReprise12.Name = "LblReprise12"
    Me.LblReprise12.Size = New System.Drawing.Size(38, 19)
    Me.LblReprise12.TabIndex = 46
    Me.LblReprise12.Text = "0"
    Me.LblReprise12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblReprise22
    '
    Me.LblReprise22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblReprise22.Location = New System.Drawing.Point(395, 257)
    Me.LblReprise22.Margin = New System.Windows.Forms.Padding(0)
    Me.LblReprise22.Name = "LblReprise22"
    Me.LblReprise22.Size = New System.Drawing.Size(38, 19)
    Me.LblReprise22.TabIndex = 47
    Me.LblReprise22.Text = "0"
    Me.LblReprise22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblReprise13
    '
    Me.LblReprise13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblReprise13.Location = New System.Drawing.Point(724, 228)
    Me.LblReprise13.Margin = New System.Windows.Forms.Padding(0)
    Me.LblReprise13.Name = "LblReprise13"
    Me.LblReprise13.Size = New System.Drawing.Size(38, 19)
    Me.LblReprise13.TabIndex = 48
    Me.LblReprise13.Text = "0"
    Me.LblReprise13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblReprise23
    '
    Me.LblReprise23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblReprise23.Location = New System.Drawing.Point(724, 266)
    Me.LblReprise23.Margin = New System.Windows.Forms.Padding(0)
    Me.LblReprise23.Name = "LblReprise23"
    Me.LblReprise23.Size = New System.Drawing.Size(38, 19)
    Me.LblReprise23.TabIndex = 49
    Me.LblReprise23.Text = "0"
    Me.LblReprise23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblMoyenne11
    '
    Me.LblMoyenne11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblMoyenne11.Location = New System.Drawing.Point(275, 190)
    Me.LblMoyenne11.Margin = New System.Windows.Forms.Padding(0)
    Me.LblMoyenne11.Name = "LblMoyenne11"
    Me.LblMoyenne11.Size = New System.Drawing.Size(50, 19)
    Me.LblMoyenne11.TabIndex = 50
    Me.LblMoyenne11.Text = "0"
    Me.LblMoyenne11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblMoyenne21
    '
    Me.LblMoyenne21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblMoyenne21.Location = New System.Drawing.Point(275, 258)
    Me.LblMoyenne21.Margin = New System.Windows.Forms.Padding(0)
    Me.LblMoyenne21.Name = "LblMoyenne21"
    Me.LblMoyenne21.Size = New System.Drawing.Size(50, 16)
    Me.LblMoyenne21.TabIndex = 51
    Me.LblMoyenne21.Text = "0"
    Me.LblMoyenne21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblMoyenne12
    '
    Me.LblMoyenne12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblMoyenne12.Location = New System.Drawing.Point(598, 190)
    Me.LblMoyenne12.Margin = New System.Windows.Forms.Padding(0)
    Me.LblMoyenne12.Name = "LblMoyenne12"
    Me.LblMoyenne12.Size = New System.Drawing.Size(50, 19)
    Me.LblMoyenne12.TabIndex = 52
    Me.LblMoyenne12.Text = "0"
    Me.LblMoyenne12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblMoyenne22
    '
    Me.LblMoyenne22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblMoyenne22.Location = New System.Drawing.Point(589, 266)
    Me.LblMoyenne22.Margin = New System.Windows.Forms.Padding(0)
    Me.LblMoyenne22.Name = "LblMoyenne22"
    Me.LblMoyenne22.Size = New System.Drawing.Size(50, 19)
    Me.LblMoyenne22.TabIndex = 53
    Me.LblMoyenne22.Text = "0"
    Me.LblMoyenne22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblMoyenne13
    '
    Me.LblMoyenne13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblMoyenne13.Location = New System.Drawing.Point(925, 190)
    Me.LblMoyenne13.Margin = New System.Windows.Forms.Padding(0)
    Me.LblMoyenne13.Name = "LblMoyenne13"
    Me.LblMoyenne13.Size = New System.Drawing.Size(50, 19)
    Me.LblMoyenne13.TabIndex = 54
    Me.LblMoyenne13.Text = "0"
    Me.LblMoyenne13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'LblMoyenne23
    '
    Me.LblMoyenne23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.LblMoyenne23.Location = New System.Drawing.Point(925, 266)
    Me.LblMoyenne23.Margin = New System.Windows.Forms.Padding(0)
    Me.LblMoyenne23.Name = "LblMoyenne23"
    Me.LblMoyenne23.Size = New System.Drawing.Size(50, 19)
    Me.LblMoyenne23.TabIndex = 55
    Me.LblMoyenne23.Text = "0"
    Me.LblMoyenne23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'ImgBlanc
    '
    Me.ImgBlanc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.ImgBlanc.Location = New System.Drawing.Point(32, 103)
    Me.ImgBlanc.Margin = New System.Windows.Forms.Padding(0)
    Me.ImgBlanc.Name = "ImgBlanc"
    Me.ImgBlanc.Size = New System.Drawing.Size(45, 38)
    Me.ImgBlanc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.ImgBlanc.TabIndex = 56
    Me.ImgBlanc.TabStop = False
    Me.ImgBlanc.Visible = False
    '
    'ImgJaune
    '
    Me.ImgJaune.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.ImgJaune.Location = New System.Drawing.Point(26, 347)
    Me.ImgJaune.Margin = New System.Windows.Forms.Padding(0)
    Me.ImgJaune.Name = "ImgJaune"
    Me.ImgJaune.Size = New System.Drawing.Size(45, 38)
    Me.ImgJaune.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.ImgJaune.TabIndex = 57
    Me.ImgJaune.TabStop = False
    Me.ImgJaune.Visible = False
    '
    'LblCorrige
    '
    Me.LblCorrige.Location = New System.Drawing.Point(255, 17)
    Me.LblCorrige.Margin = New System.Windows.Forms.Padding(0)
    Me.LblCorrige.Name = "LblCorrige"
    Me.LblCorrige.Size = New System.Drawing.Size(49, 11)
    Me.LblCorrige.TabIndex = 58
    Me.LblCorrige.Text = "Label1"
    Me.LblCorrige.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.LblCorrige.UseMnemonic = False
    Me.LblCorrige.Visible = False
    '
    'ImaValid
    '
    Me.ImaValid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.ImaValid.Location = New System.Drawing.Point(791, 477)
    Me.ImaValid.Margin = New System.Windows.Forms.Padding(0)
    Me.ImaValid.Name = "ImaValid"
    Me.ImaValid.Size = New System.Drawing.Size(59, 44)
    Me.ImaValid.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.ImaValid.TabIndex = 59
    Me.ImaValid.TabStop = False
    '
    'Form1
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1128, 594)
    Me.ControlBox = False
    Me.Controls.Add(Me.ImaValid)
    Me.Controls.Add(Me.LblCorrige)
    Me.Controls.Add(Me.ImgJaune)
    Me.Controls.Add(Me.ImgBlanc)
    Me.Controls.Add(Me.LblMoyenne23)
    Me.Controls.Add(Me.LblMoyenne13)
    Me.Controls.Add(Me.LblMoyenne22)
    Me.Controls.Add(Me.LblMoyenne12)
    Me.Controls.Add(Me.LblMoyenne21)
    Me.Controls.Add(Me.LblMoyenne11)
    Me.Controls.Add(Me.LblReprise23)
    Me.Controls.Add(Me.LblReprise13)
    Me.Controls.Add(Me.LblReprise22)
    Me.Controls.Add(Me.LblReprise12)
    Me.Controls.Add(Me.LblReprise21)
    Me.Controls.Add(Me.LblReprise11)
    Me.Controls.Add(Me.TxtBoxDist)
    Me.Controls.Add(Me.TxtBoxNom)
    Me.Controls.Add(Me.ImgClavier)
    Me.Controls.Add(Me.ImgSwap)
    Me.Controls.Add(Me.CboBox1)
    Me.Controls.Add(Me.LblSco22)
    Me.Controls.Add(Me.LblSco23)
    Me.Controls.Add(Me.LblEncour)
    Me.Controls.Add(Me.LblSco21)
    Me.Controls.Add(Me.LblSco13)
    Me.Controls.Add(Me.LblSco12)
    Me.Controls.Add(Me.LblSco11)
    Me.Controls.Add(Me.ImgPlus)
    Me.Controls.Add(Me.ImgMoins)
    Me.Controls.Add(Me.ImgInit)
    Me.Controls.Add(Me.ImgQuit)
    Me.Controls.Add(Me.CboBox3)
    Me.Controls.Add(Me.CboBox2)
    Me.Controls.Add(Me.LblDist23)
    Me.Controls.Add(Me.LblDist22)
    Me.Controls.Add(Me.LblDist21)
    Me.Controls.Add(Me.LblDist13)
    Me.Controls.Add(Me.LblDist12)
    Me.Controls.Add(Me.LblDist11)
    Me.Controls.Add(Me.LblNom23)
    Me.Controls.Add(Me.LblNom22)
    Me.Controls.Add(Me.LblNom21)
    Me.Controls.Add(Me.LblNom13)
    Me.Controls.Add(Me.LblNom12)
    Me.Controls.Add(Me.LblNom11)
    Me.KeyPreview = True
    Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Form1"
    Me.ShowIcon = False
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    CType(Me.ImgQuit, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ImgInit, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ImgMoins, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ImgPlus, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ImgSwap, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ImgClavier, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ImgBlanc, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ImgJaune, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ImaValid, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents LblNom11 As System.Windows.Forms.Label
  Friend WithEvents LblNom12 As System.Windows.Forms.Label
  Friend WithEvents LblNom13 As System.Windows.Forms.Label
  Friend WithEvents LblNom21 As System.Windows.Forms.Label
  Friend WithEvents LblNom22 As System.Windows.Forms.Label
  Friend WithEvents LblNom23 As System.Windows.Forms.Label
  Friend WithEvents LblDist11 As System.Windows.Forms.Label
  Friend WithEvents LblDist12 As System.Windows.Forms.Label
  Friend WithEvents LblDist13 As System.Windows.Forms.Label
  Friend WithEvents LblDist21 As System.Windows.Forms.Label
  Friend WithEvents LblDist22 As System.Windows.Forms.Label
  Friend WithEvents LblDist23 As System.Windows.Forms.Label
  Friend WithEvents LblSco12 As System.Windows.Forms.Label
  Friend WithEvents CboBox2 As System.Windows.Forms.ComboBox
  Friend WithEvents CboBox3 As System.Windows.Forms.ComboBox
  Friend WithEvents ImgQuit As System.Windows.Forms.PictureBox
  Friend WithEvents ImgInit As System.Windows.Forms.PictureBox
  Friend WithEvents ImgMoins As System.Windows.Forms.PictureBox
  Friend WithEvents ImgPlus As System.Windows.Forms.PictureBox
  Friend WithEvents LblSco11 As System.Windows.Forms.Label
  Friend WithEvents LblSco13 As System.Windows.Forms.Label
  Friend WithEvents LblSco21 As System.Windows.Forms.Label
  Friend WithEvents LblEncour As System.Windows.Forms.Label
  Friend WithEvents LblSco23 As System.Windows.Forms.Label
  Friend WithEvents LblSco22 As System.Windows.Forms.Label
  Friend WithEvents CboBox1 As System.Windows.Forms.ComboBox
  Friend WithEvents ImgSwap As System.Windows.Forms.PictureBox
  Friend WithEvents Timer1 As System.Windows.Forms.Timer
  Friend WithEvents Timer5 As System.Windows.Forms.Timer
  Friend WithEvents ImgClavier As System.Windows.Forms.PictureBox
  Friend WithEvents TxtBoxNom As System.Windows.Forms.TextBox
  Friend WithEvents TxtBoxDist As System.Windows.Forms.TextBox
  Friend WithEvents LblReprise11 As System.Windows.Forms.Label
  Friend WithEvents LblReprise21 As System.Windows.Forms.Label
  Friend WithEvents LblReprise12 As System.Windows.Forms.Label
  Friend WithEvents LblReprise22 As System.Windows.Forms.Label
  Friend WithEvents LblReprise13 As System.Windows.Forms.Label
  Friend WithEvents LblReprise23 As System.Windows.Forms.Label
  Friend WithEvents LblMoyenne11 As System.Windows.Forms.Label
  Friend WithEvents LblMoyenne21 As System.Windows.Forms.Label
  Friend WithEvents LblMoyenne12 As System.Windows.Forms.Label
  Friend WithEvents LblMoyenne22 As System.Windows.Forms.Label
  Friend WithEvents LblMoyenne13 As System.Windows.Forms.Label
  Friend WithEvents LblMoyenne23 As System.Windows.Forms.Label
  Friend WithEvents ImgBlanc As System.Windows.Forms.PictureBox
  Friend WithEvents ImgJaune As System.Windows.Forms.PictureBox
  Friend WithEvents LblCorrige As System.Windows.Forms.Label
  Friend WithEvents ImaValid As System.Windows.Forms.PictureBox

End Class
