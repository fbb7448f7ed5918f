<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LblNom1 = New System.Windows.Forms.Label()
        Me.LblNom2 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.LblScore1 = New System.Windows.Forms.Label()
        Me.LblScore2 = New System.Windows.Forms.Label()
        Me.PictJou2 = New System.Windows.Forms.PictureBox()
        Me.PnlScores = New System.Windows.Forms.Panel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LblTimer = New System.Windows.Forms.Label()
        Me.PnlParam = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChkReprise = New System.Windows.Forms.CheckBox()
        Me.CboTemps = New System.Windows.Forms.ComboBox()
        Me.LblEchauf = New System.Windows.Forms.Label()
        Me.BtnChxClav = New System.Windows.Forms.Button()
        Me.Lb2 = New System.Windows.Forms.Label()
        Me.Lb1 = New System.Windows.Forms.Label()
        Me.CboNomJ2 = New System.Windows.Forms.ComboBox()
        Me.CboNomJ1 = New System.Windows.Forms.ComboBox()
        Me.CboNbPoin = New System.Windows.Forms.ComboBox()
        Me.CboNbSet = New System.Windows.Forms.ComboBox()
        Me.PrintPreviewControl1 = New System.Windows.Forms.PrintPreviewControl()
        Me.LblNbPoin = New System.Windows.Forms.Label()
        Me.LblNbSet = New System.Windows.Forms.Label()
        Me.PictJou1 = New System.Windows.Forms.PictureBox()
        Me.ImgParam = New System.Windows.Forms.PictureBox()
        Me.ImgInit = New System.Windows.Forms.PictureBox()
        Me.ImgQuit = New System.Windows.Forms.PictureBox()
        Me.ImgChrono = New System.Windows.Forms.PictureBox()
        Me.ImgRazChrono = New System.Windows.Forms.PictureBox()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.LstNomTri = New System.Windows.Forms.ListBox()
        Me.PictFlag1 = New System.Windows.Forms.PictureBox()
        Me.PictFlag2 = New System.Windows.Forms.PictureBox()
        Me.ImgClav = New System.Windows.Forms.PictureBox()
        Me.LblEncours = New System.Windows.Forms.Label()
        Me.Lab = New System.Windows.Forms.Label()
        Me.LblDistance = New System.Windows.Forms.Label()
        Me.ImgBlanc = New System.Windows.Forms.PictureBox()
        Me.ImgJaune = New System.Windows.Forms.PictureBox()
        Me.PnlClavierSTD = New System.Windows.Forms.Panel()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.LblMoy1 = New System.Windows.Forms.Label()
        Me.LblMoy2 = New System.Windows.Forms.Label()
        Me.LblSetga1 = New System.Windows.Forms.Label()
        Me.LblSetga2 = New System.Windows.Forms.Label()
        Me.LblFinPartie = New System.Windows.Forms.Label()
        CType(Me.PictJou2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlParam.SuspendLayout()
        CType(Me.PictJou1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgParam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgInit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChrono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgRazChrono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictFlag1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictFlag2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgClav, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgBlanc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgJaune, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblNom1
        '
        Me.LblNom1.Location = New System.Drawing.Point(121, 27)
        Me.LblNom1.Name = "LblNom1"
        Me.LblNom1.Size = New System.Drawing.Size(429, 39)
        Me.LblNom1.TabIndex = 0
        Me.LblNom1.Text = "Nom1"
        Me.LblNom1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNom2
        '
        Me.LblNom2.Location = New System.Drawing.Point(788, 27)
        Me.LblNom2.Name = "LblNom2"
        Me.LblNom2.Size = New System.Drawing.Size(450, 39)
        Me.LblNom2.TabIndex = 1
        Me.LblNom2.Text = "Nom2"
        Me.LblNom2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'LblScore1
        '
        Me.LblScore1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblScore1.Font = New System.Drawing.Font("Arial", 72.0!, System.Drawing.FontStyle.Bold)
        Me.LblScore1.Location = New System.Drawing.Point(324, 172)
        Me.LblScore1.Name = "LblScore1"
        Me.LblScore1.Size = New System.Drawing.Size(330, 228)
        Me.LblScore1.TabIndex = 2
        Me.LblScore1.Text = "00"
        Me.LblScore1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblScore2
        '
        Me.LblScore2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblScore2.Font = New System.Drawing.Font("Arial", 72.0!, System.Drawing.FontStyle.Bold)
        Me.LblScore2.Location = New System.Drawing.Point(685, 86)
        Me.LblScore2.Name = "LblScore2"
        Me.LblScore2.Size = New System.Drawing.Size(355, 220)
        Me.LblScore2.TabIndex = 3
        Me.LblScore2.Text = "00"
        Me.LblScore2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictJou2
        '
        Me.PictJou2.Location = New System.Drawing.Point(1060, 86)
        Me.PictJou2.Name = "PictJou2"
        Me.PictJou2.Size = New System.Drawing.Size(166, 196)
        Me.PictJou2.TabIndex = 5
        Me.PictJou2.TabStop = False
        '
        'PnlScores
        '
        Me.PnlScores.Location = New System.Drawing.Point(435, 437)
        Me.PnlScores.Name = "PnlScores"
        Me.PnlScores.Size = New System.Drawing.Size(406, 90)
        Me.PnlScores.TabIndex = 7
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'LblTimer
        '
        Me.LblTimer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTimer.Font = New System.Drawing.Font("Arial", 72.0!, System.Drawing.FontStyle.Bold)
        Me.LblTimer.Location = New System.Drawing.Point(411, 27)
        Me.LblTimer.Margin = New System.Windows.Forms.Padding(0)
        Me.LblTimer.Name = "LblTimer"
        Me.LblTimer.Size = New System.Drawing.Size(371, 128)
        Me.LblTimer.TabIndex = 8
        Me.LblTimer.Text = "00:00"
        Me.LblTimer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblTimer.Visible = False
        '
        'PnlParam
        '
        Me.PnlParam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlParam.Controls.Add(Me.Label1)
        Me.PnlParam.Controls.Add(Me.ChkReprise)
        Me.PnlParam.Controls.Add(Me.CboTemps)
        Me.PnlParam.Controls.Add(Me.LblEchauf)
        Me.PnlParam.Controls.Add(Me.BtnChxClav)
        Me.PnlParam.Controls.Add(Me.Lb2)
        Me.PnlParam.Controls.Add(Me.Lb1)
        Me.PnlParam.Controls.Add(Me.CboNomJ2)
        Me.PnlParam.Controls.Add(Me.CboNomJ1)
        Me.PnlParam.Controls.Add(Me.CboNbPoin)
        Me.PnlParam.Controls.Add(Me.CboNbSet)
        Me.PnlParam.Controls.Add(Me.PrintPreviewControl1)
        Me.PnlParam.Controls.Add(Me.LblNbPoin)
        Me.PnlParam.Controls.Add(Me.LblNbSet)
        Me.PnlParam.Location = New System.Drawing.Point(12, 10)
        Me.PnlParam.Name = "PnlParam"
        Me.PnlParam.Size = New System.Drawing.Size(275, 259)
        Me.PnlParam.TabIndex = 9
        Me.PnlParam.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(240, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 17)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "(s)"
        '
        'ChkReprise
        '
        Me.ChkReprise.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkReprise.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ChkReprise.Location = New System.Drawing.Point(22, 105)
        Me.ChkReprise.Margin = New System.Windows.Forms.Padding(0)
        Me.ChkReprise.Name = "ChkReprise"
        Me.ChkReprise.Size = New System.Drawing.Size(212, 24)
        Me.ChkReprise.TabIndex = 24
        Me.ChkReprise.Text = "Av/Ss Reprise"
        Me.ChkReprise.UseVisualStyleBackColor = True
        Me.ChkReprise.Visible = False
        '
        'CboTemps
        '
        Me.CboTemps.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CboTemps.FormattingEnabled = True
        Me.CboTemps.Location = New System.Drawing.Point(167, 77)
        Me.CboTemps.Name = "CboTemps"
        Me.CboTemps.Size = New System.Drawing.Size(67, 25)
        Me.CboTemps.TabIndex = 23
        '
        'LblEchauf
        '
        Me.LblEchauf.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LblEchauf.Location = New System.Drawing.Point(8, 80)
        Me.LblEchauf.Name = "LblEchauf"
        Me.LblEchauf.Size = New System.Drawing.Size(153, 21)
        Me.LblEchauf.TabIndex = 22
        Me.LblEchauf.Text = "Temps Echauffement"
        '
        'BtnChxClav
        '
        Me.BtnChxClav.Location = New System.Drawing.Point(39, 224)
        Me.BtnChxClav.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnChxClav.Name = "BtnChxClav"
        Me.BtnChxClav.Size = New System.Drawing.Size(219, 24)
        Me.BtnChxClav.TabIndex = 21
        Me.BtnChxClav.Text = "Clavier Spécial"
        Me.BtnChxClav.UseVisualStyleBackColor = True
        '
        'Lb2
        '
        Me.Lb2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Lb2.Location = New System.Drawing.Point(8, 189)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(25, 23)
        Me.Lb2.TabIndex = 20
        Me.Lb2.Text = "J2"
        Me.Lb2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lb1
        '
        Me.Lb1.Location = New System.Drawing.Point(8, 150)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(25, 23)
        Me.Lb1.TabIndex = 19
        Me.Lb1.Text = "J1"
        Me.Lb1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CboNomJ2
        '
        Me.CboNomJ2.FormattingEnabled = True
        Me.CboNomJ2.Location = New System.Drawing.Point(39, 188)
        Me.CboNomJ2.Name = "CboNomJ2"
        Me.CboNomJ2.Size = New System.Drawing.Size(219, 25)
        Me.CboNomJ2.TabIndex = 18
        '
        'CboNomJ1
        '
        Me.CboNomJ1.FormattingEnabled = True
        Me.CboNomJ1.Location = New System.Drawing.Point(39, 150)
        Me.CboNomJ1.Name = "CboNomJ1"
        Me.CboNomJ1.Size = New System.Drawing.Size(219, 25)
        Me.CboNomJ1.TabIndex = 17
        '
        'CboNbPoin
        '
        Me.CboNbPoin.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CboNbPoin.FormattingEnabled = True
        Me.CboNbPoin.Location = New System.Drawing.Point(167, 47)
        Me.CboNbPoin.Name = "CboNbPoin"
        Me.CboNbPoin.Size = New System.Drawing.Size(67, 25)
        Me.CboNbPoin.TabIndex = 16
        '
        'CboNbSet
        '
        Me.CboNbSet.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.CboNbSet.FormattingEnabled = True
        Me.CboNbSet.Location = New System.Drawing.Point(167, 18)
        Me.CboNbSet.Name = "CboNbSet"
        Me.CboNbSet.Size = New System.Drawing.Size(67, 25)
        Me.CboNbSet.TabIndex = 15
        '
        'PrintPreviewControl1
        '
        Me.PrintPreviewControl1.Location = New System.Drawing.Point(239, 282)
        Me.PrintPreviewControl1.Name = "PrintPreviewControl1"
        Me.PrintPreviewControl1.Size = New System.Drawing.Size(125, 106)
        Me.PrintPreviewControl1.TabIndex = 13
        '
        'LblNbPoin
        '
        Me.LblNbPoin.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LblNbPoin.Location = New System.Drawing.Point(22, 49)
        Me.LblNbPoin.Name = "LblNbPoin"
        Me.LblNbPoin.Size = New System.Drawing.Size(139, 21)
        Me.LblNbPoin.TabIndex = 7
        Me.LblNbPoin.Text = "Nombre de Points"
        '
        'LblNbSet
        '
        Me.LblNbSet.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.LblNbSet.Location = New System.Drawing.Point(22, 20)
        Me.LblNbSet.Name = "LblNbSet"
        Me.LblNbSet.Size = New System.Drawing.Size(116, 25)
        Me.LblNbSet.TabIndex = 5
        Me.LblNbSet.Text = "Nombre de Sets"
        '
        'PictJou1
        '
        Me.PictJou1.Location = New System.Drawing.Point(304, 318)
        Me.PictJou1.Name = "PictJou1"
        Me.PictJou1.Size = New System.Drawing.Size(93, 114)
        Me.PictJou1.TabIndex = 12
        Me.PictJou1.TabStop = False
        '
        'ImgParam
        '
        Me.ImgParam.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImgParam.Location = New System.Drawing.Point(96, 332)
        Me.ImgParam.Name = "ImgParam"
        Me.ImgParam.Size = New System.Drawing.Size(99, 33)
        Me.ImgParam.TabIndex = 11
        Me.ImgParam.TabStop = False
        '
        'ImgInit
        '
        Me.ImgInit.Location = New System.Drawing.Point(1002, 371)
        Me.ImgInit.Name = "ImgInit"
        Me.ImgInit.Size = New System.Drawing.Size(62, 29)
        Me.ImgInit.TabIndex = 12
        Me.ImgInit.TabStop = False
        '
        'ImgQuit
        '
        Me.ImgQuit.Location = New System.Drawing.Point(1100, 367)
        Me.ImgQuit.Name = "ImgQuit"
        Me.ImgQuit.Size = New System.Drawing.Size(72, 31)
        Me.ImgQuit.TabIndex = 13
        Me.ImgQuit.TabStop = False
        '
        'ImgChrono
        '
        Me.ImgChrono.Location = New System.Drawing.Point(29, 394)
        Me.ImgChrono.Name = "ImgChrono"
        Me.ImgChrono.Size = New System.Drawing.Size(55, 30)
        Me.ImgChrono.TabIndex = 14
        Me.ImgChrono.TabStop = False
        '
        'ImgRazChrono
        '
        Me.ImgRazChrono.Location = New System.Drawing.Point(214, 388)
        Me.ImgRazChrono.Name = "ImgRazChrono"
        Me.ImgRazChrono.Size = New System.Drawing.Size(46, 33)
        Me.ImgRazChrono.TabIndex = 16
        Me.ImgRazChrono.TabStop = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'LstNomTri
        '
        Me.LstNomTri.FormattingEnabled = True
        Me.LstNomTri.ItemHeight = 17
        Me.LstNomTri.Location = New System.Drawing.Point(719, 346)
        Me.LstNomTri.Name = "LstNomTri"
        Me.LstNomTri.Size = New System.Drawing.Size(188, 38)
        Me.LstNomTri.TabIndex = 17
        Me.LstNomTri.Visible = False
        '
        'PictFlag1
        '
        Me.PictFlag1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictFlag1.Location = New System.Drawing.Point(440, 334)
        Me.PictFlag1.Name = "PictFlag1"
        Me.PictFlag1.Size = New System.Drawing.Size(131, 58)
        Me.PictFlag1.TabIndex = 18
        Me.PictFlag1.TabStop = False
        '
        'PictFlag2
        '
        Me.PictFlag2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictFlag2.Location = New System.Drawing.Point(600, 332)
        Me.PictFlag2.Name = "PictFlag2"
        Me.PictFlag2.Size = New System.Drawing.Size(100, 54)
        Me.PictFlag2.TabIndex = 19
        Me.PictFlag2.TabStop = False
        '
        'ImgClav
        '
        Me.ImgClav.Location = New System.Drawing.Point(978, 320)
        Me.ImgClav.Name = "ImgClav"
        Me.ImgClav.Size = New System.Drawing.Size(121, 22)
        Me.ImgClav.TabIndex = 20
        Me.ImgClav.TabStop = False
        '
        'LblEncours
        '
        Me.LblEncours.AutoSize = True
        Me.LblEncours.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold)
        Me.LblEncours.Location = New System.Drawing.Point(1137, 293)
        Me.LblEncours.Margin = New System.Windows.Forms.Padding(0)
        Me.LblEncours.Name = "LblEncours"
        Me.LblEncours.Size = New System.Drawing.Size(96, 70)
        Me.LblEncours.TabIndex = 21
        Me.LblEncours.Text = "16"
        Me.LblEncours.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lab
        '
        Me.Lab.AutoSize = True
        Me.Lab.Font = New System.Drawing.Font("Arial", 36.0!, System.Drawing.FontStyle.Bold)
        Me.Lab.Location = New System.Drawing.Point(1026, 434)
        Me.Lab.Name = "Lab"
        Me.Lab.Size = New System.Drawing.Size(96, 70)
        Me.Lab.TabIndex = 22
        Me.Lab.Text = "00"
        Me.Lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Lab.Visible = False
        '
        'LblDistance
        '
        Me.LblDistance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LblDistance.Location = New System.Drawing.Point(1250, 148)
        Me.LblDistance.Name = "LblDistance"
        Me.LblDistance.Size = New System.Drawing.Size(60, 35)
        Me.LblDistance.TabIndex = 23
        Me.LblDistance.Text = "00"
        '
        'ImgBlanc
        '
        Me.ImgBlanc.Location = New System.Drawing.Point(39, 456)
        Me.ImgBlanc.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgBlanc.Name = "ImgBlanc"
        Me.ImgBlanc.Size = New System.Drawing.Size(42, 29)
        Me.ImgBlanc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgBlanc.TabIndex = 24
        Me.ImgBlanc.TabStop = False
        '
        'ImgJaune
        '
        Me.ImgJaune.Location = New System.Drawing.Point(112, 449)
        Me.ImgJaune.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgJaune.Name = "ImgJaune"
        Me.ImgJaune.Size = New System.Drawing.Size(56, 27)
        Me.ImgJaune.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgJaune.TabIndex = 25
        Me.ImgJaune.TabStop = False
        '
        'PnlClavierSTD
        '
        Me.PnlClavierSTD.Font = New System.Drawing.Font("Arial Narrow", 9.0!, System.Drawing.FontStyle.Bold)
        Me.PnlClavierSTD.Location = New System.Drawing.Point(248, 445)
        Me.PnlClavierSTD.Margin = New System.Windows.Forms.Padding(0)
        Me.PnlClavierSTD.Name = "PnlClavierSTD"
        Me.PnlClavierSTD.Size = New System.Drawing.Size(76, 82)
        Me.PnlClavierSTD.TabIndex = 26
        '
        'LblMoy1
        '
        Me.LblMoy1.Location = New System.Drawing.Point(868, 437)
        Me.LblMoy1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblMoy1.Name = "LblMoy1"
        Me.LblMoy1.Size = New System.Drawing.Size(53, 17)
        Me.LblMoy1.TabIndex = 27
        Me.LblMoy1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblMoy2
        '
        Me.LblMoy2.Location = New System.Drawing.Point(878, 476)
        Me.LblMoy2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblMoy2.Name = "LblMoy2"
        Me.LblMoy2.Size = New System.Drawing.Size(53, 17)
        Me.LblMoy2.TabIndex = 28
        Me.LblMoy2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSetga1
        '
        Me.LblSetga1.AutoSize = True
        Me.LblSetga1.Location = New System.Drawing.Point(366, 444)
        Me.LblSetga1.Name = "LblSetga1"
        Me.LblSetga1.Size = New System.Drawing.Size(51, 17)
        Me.LblSetga1.TabIndex = 29
        Me.LblSetga1.Text = "Label1"
        '
        'LblSetga2
        '
        Me.LblSetga2.AutoSize = True
        Me.LblSetga2.Location = New System.Drawing.Point(357, 486)
        Me.LblSetga2.Name = "LblSetga2"
        Me.LblSetga2.Size = New System.Drawing.Size(51, 17)
        Me.LblSetga2.TabIndex = 30
        Me.LblSetga2.Text = "Label1"
        '
        'LblFinPartie
        '
        Me.LblFinPartie.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblFinPartie.Location = New System.Drawing.Point(96, 537)
        Me.LblFinPartie.Name = "LblFinPartie"
        Me.LblFinPartie.Size = New System.Drawing.Size(51, 17)
        Me.LblFinPartie.TabIndex = 31
        Me.LblFinPartie.Text = "Label2"
        Me.LblFinPartie.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1366, 768)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblFinPartie)
        Me.Controls.Add(Me.LblTimer)
        Me.Controls.Add(Me.LblSetga2)
        Me.Controls.Add(Me.LblSetga1)
        Me.Controls.Add(Me.LblMoy2)
        Me.Controls.Add(Me.LblMoy1)
        Me.Controls.Add(Me.PnlClavierSTD)
        Me.Controls.Add(Me.ImgJaune)
        Me.Controls.Add(Me.ImgBlanc)
        Me.Controls.Add(Me.LblDistance)
        Me.Controls.Add(Me.Lab)
        Me.Controls.Add(Me.LblEncours)
        Me.Controls.Add(Me.ImgClav)
        Me.Controls.Add(Me.PictFlag2)
        Me.Controls.Add(Me.PictFlag1)
        Me.Controls.Add(Me.LstNomTri)
        Me.Controls.Add(Me.ImgRazChrono)
        Me.Controls.Add(Me.ImgChrono)
        Me.Controls.Add(Me.ImgQuit)
        Me.Controls.Add(Me.ImgInit)
        Me.Controls.Add(Me.PictJou1)
        Me.Controls.Add(Me.ImgParam)
        Me.Controls.Add(Me.PnlParam)
        Me.Controls.Add(Me.PnlScores)
        Me.Controls.Add(Me.PictJou2)
        Me.Controls.Add(Me.LblScore2)
        Me.Controls.Add(Me.LblScore1)
        Me.Controls.Add(Me.LblNom2)
        Me.Controls.Add(Me.LblNom1)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        CType(Me.PictJou2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlParam.ResumeLayout(False)
        Me.PnlParam.PerformLayout()
        CType(Me.PictJou1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgParam, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgInit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChrono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgRazChrono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictFlag1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictFlag2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgClav, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgBlanc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgJaune, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LblNom1 As Label
    Friend WithEvents LblNom2 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents LblScore1 As Label
    Friend WithEvents LblScore2 As Label
    Friend WithEvents PictJou2 As PictureBox
    Friend WithEvents PnlScores As Panel
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents LblTimer As Label
    Friend WithEvents PnlParam As Panel
    Friend WithEvents LblNbSet As Label
    Friend WithEvents LblNbPoin As Label
    Friend WithEvents ImgParam As PictureBox
    Friend WithEvents PictJou1 As PictureBox
    Friend WithEvents ImgInit As PictureBox
    Friend WithEvents ImgQuit As PictureBox
    Friend WithEvents PrintPreviewControl1 As PrintPreviewControl
    Friend WithEvents ImgChrono As PictureBox
    Friend WithEvents ImgRazChrono As PictureBox
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents CboNbPoin As ComboBox
    Friend WithEvents CboNbSet As ComboBox
    Friend WithEvents Lb2 As Label
    Friend WithEvents Lb1 As Label
    Friend WithEvents CboNomJ2 As ComboBox
    Friend WithEvents CboNomJ1 As ComboBox
    Friend WithEvents LstNomTri As ListBox
    Friend WithEvents PictFlag1 As PictureBox
    Friend WithEvents PictFlag2 As PictureBox
    Friend WithEvents ImgClav As PictureBox
    Friend WithEvents LblEncours As Label
    Friend WithEvents Lab As Label
    Friend WithEvents LblDistance As Label
    Friend WithEvents ImgBlanc As PictureBox
    Friend WithEvents ImgJaune As PictureBox
    Friend WithEvents PnlClavierSTD As Panel
    Friend WithEvents Timer5 As Timer
    Friend WithEvents BtnChxClav As Button
    Friend WithEvents LblMoy1 As Label
    Friend WithEvents LblMoy2 As Label
    Friend WithEvents CboTemps As ComboBox
    Friend WithEvents LblEchauf As Label
    Friend WithEvents ChkReprise As CheckBox
    Friend WithEvents LblSetga1 As Label
    Friend WithEvents LblSetga2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LblFinPartie As Label

End Class
