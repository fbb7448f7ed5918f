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
        Me.ImgInit = New System.Windows.Forms.PictureBox()
        Me.ImgQuit = New System.Windows.Forms.PictureBox()
        Me.LblReprise = New System.Windows.Forms.Label()
        Me.LblNbReprises = New System.Windows.Forms.Label()
        Me.LblScore1 = New System.Windows.Forms.Label()
        Me.LblScore2 = New System.Windows.Forms.Label()
        Me.LblScore3 = New System.Windows.Forms.Label()
        Me.LblMoyenne1 = New System.Windows.Forms.Label()
        Me.LblMoyenne2 = New System.Windows.Forms.Label()
        Me.LblMoyenne3 = New System.Windows.Forms.Label()
        Me.LblScorecadre1 = New System.Windows.Forms.Label()
        Me.LblScorecadre2 = New System.Windows.Forms.Label()
        Me.LblScorecadre3 = New System.Windows.Forms.Label()
        Me.LblSer = New System.Windows.Forms.Label()
        Me.LblSerie1 = New System.Windows.Forms.Label()
        Me.LblSerie2 = New System.Windows.Forms.Label()
        Me.LblSerie3 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.ImgMoins = New System.Windows.Forms.PictureBox()
        Me.ImgPlus = New System.Windows.Forms.PictureBox()
        Me.ImgValide = New System.Windows.Forms.PictureBox()
        Me.ImgPlusPlus = New System.Windows.Forms.PictureBox()
        Me.ImgMoinRep = New System.Windows.Forms.PictureBox()
        Me.ImgPlusRep = New System.Windows.Forms.PictureBox()
        Me.ImgPlusScore1 = New System.Windows.Forms.PictureBox()
        Me.ImgPlusScore2 = New System.Windows.Forms.PictureBox()
        Me.ImgPlusScore3 = New System.Windows.Forms.PictureBox()
        Me.ImgMoinsScore1 = New System.Windows.Forms.PictureBox()
        Me.ImgMoinsScore2 = New System.Windows.Forms.PictureBox()
        Me.ImgMoinsScore3 = New System.Windows.Forms.PictureBox()
        Me.LblSet1 = New System.Windows.Forms.Label()
        Me.LblSet2 = New System.Windows.Forms.Label()
        Me.LblSet3 = New System.Windows.Forms.Label()
        Me.LblTitre1 = New System.Windows.Forms.TextBox()
        Me.LblTitre2 = New System.Windows.Forms.TextBox()
        Me.ImgClavier = New System.Windows.Forms.PictureBox()
        Me.LblTitre3 = New System.Windows.Forms.TextBox()
        Me.InfoTitre1 = New System.Windows.Forms.Label()
        Me.InfoTitre2 = New System.Windows.Forms.Label()
        Me.InfoTitre3 = New System.Windows.Forms.Label()
        Me.ImgRotation = New System.Windows.Forms.PictureBox()
        Me.ImgPlusDeux = New System.Windows.Forms.PictureBox()
        Me.CboFlag = New System.Windows.Forms.ComboBox()
        Me.ScoreModif = New System.Windows.Forms.TextBox()
        Me.ImgIni = New System.Windows.Forms.PictureBox()
        Me.CboNoms = New System.Windows.Forms.ComboBox()
        Me.ImgClick = New System.Windows.Forms.Label()
        Me.LblTimer = New System.Windows.Forms.Label()
        Me.ImgChrono = New System.Windows.Forms.PictureBox()
        Me.ImgRazChrono = New System.Windows.Forms.PictureBox()
        Me.PictBox = New System.Windows.Forms.PictureBox()
        Me.LblTemps = New System.Windows.Forms.Label()
        Me.ImgPlusEncours = New System.Windows.Forms.PictureBox()
        Me.ImgMoinsEncours = New System.Windows.Forms.PictureBox()
        Me.ImgNoms = New System.Windows.Forms.PictureBox()
        CType(Me.ImgInit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMoins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgValide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlusPlus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMoinRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlusRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlusScore1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlusScore2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlusScore3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMoinsScore1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMoinsScore2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMoinsScore3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgClavier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgRotation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlusDeux, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgIni, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgChrono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgRazChrono, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgPlusEncours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgMoinsEncours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgNoms, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImgInit
        '
        Me.ImgInit.Location = New System.Drawing.Point(85, 416)
        Me.ImgInit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgInit.Name = "ImgInit"
        Me.ImgInit.Size = New System.Drawing.Size(51, 36)
        Me.ImgInit.TabIndex = 0
        Me.ImgInit.TabStop = False
        '
        'ImgQuit
        '
        Me.ImgQuit.Location = New System.Drawing.Point(173, 417)
        Me.ImgQuit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgQuit.Name = "ImgQuit"
        Me.ImgQuit.Size = New System.Drawing.Size(39, 35)
        Me.ImgQuit.TabIndex = 1
        Me.ImgQuit.TabStop = False
        '
        'LblReprise
        '
        Me.LblReprise.Location = New System.Drawing.Point(308, 150)
        Me.LblReprise.Name = "LblReprise"
        Me.LblReprise.Size = New System.Drawing.Size(53, 16)
        Me.LblReprise.TabIndex = 2
        Me.LblReprise.Text = "Label1"
        Me.LblReprise.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblNbReprises
        '
        Me.LblNbReprises.Location = New System.Drawing.Point(307, 182)
        Me.LblNbReprises.Name = "LblNbReprises"
        Me.LblNbReprises.Size = New System.Drawing.Size(53, 16)
        Me.LblNbReprises.TabIndex = 3
        Me.LblNbReprises.Text = "00"
        Me.LblNbReprises.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblScore1
        '
        Me.LblScore1.Location = New System.Drawing.Point(116, 115)
        Me.LblScore1.Name = "LblScore1"
        Me.LblScore1.Size = New System.Drawing.Size(53, 16)
        Me.LblScore1.TabIndex = 4
        Me.LblScore1.Text = "Label1"
        Me.LblScore1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblScore2
        '
        Me.LblScore2.Location = New System.Drawing.Point(291, 34)
        Me.LblScore2.Name = "LblScore2"
        Me.LblScore2.Size = New System.Drawing.Size(53, 16)
        Me.LblScore2.TabIndex = 5
        Me.LblScore2.Text = "Label1"
        Me.LblScore2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblScore2.Visible = False
        '
        'LblScore3
        '
        Me.LblScore3.Location = New System.Drawing.Point(589, 134)
        Me.LblScore3.Name = "LblScore3"
        Me.LblScore3.Size = New System.Drawing.Size(53, 16)
        Me.LblScore3.TabIndex = 6
        Me.LblScore3.Text = "Label1"
        Me.LblScore3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblMoyenne1
        '
        Me.LblMoyenne1.Location = New System.Drawing.Point(83, 81)
        Me.LblMoyenne1.Name = "LblMoyenne1"
        Me.LblMoyenne1.Size = New System.Drawing.Size(53, 16)
        Me.LblMoyenne1.TabIndex = 7
        Me.LblMoyenne1.Text = "Label1"
        Me.LblMoyenne1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblMoyenne2
        '
        Me.LblMoyenne2.Location = New System.Drawing.Point(291, 12)
        Me.LblMoyenne2.Name = "LblMoyenne2"
        Me.LblMoyenne2.Size = New System.Drawing.Size(53, 16)
        Me.LblMoyenne2.TabIndex = 8
        Me.LblMoyenne2.Text = "Label1"
        Me.LblMoyenne2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LblMoyenne2.Visible = False
        '
        'LblMoyenne3
        '
        Me.LblMoyenne3.Location = New System.Drawing.Point(578, 90)
        Me.LblMoyenne3.Name = "LblMoyenne3"
        Me.LblMoyenne3.Size = New System.Drawing.Size(53, 16)
        Me.LblMoyenne3.TabIndex = 9
        Me.LblMoyenne3.Text = "Label1"
        Me.LblMoyenne3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblScorecadre1
        '
        Me.LblScorecadre1.Location = New System.Drawing.Point(71, 146)
        Me.LblScorecadre1.Name = "LblScorecadre1"
        Me.LblScorecadre1.Size = New System.Drawing.Size(53, 16)
        Me.LblScorecadre1.TabIndex = 11
        Me.LblScorecadre1.Text = "Label1"
        '
        'LblScorecadre2
        '
        Me.LblScorecadre2.Location = New System.Drawing.Point(273, 56)
        Me.LblScorecadre2.Name = "LblScorecadre2"
        Me.LblScorecadre2.Size = New System.Drawing.Size(53, 16)
        Me.LblScorecadre2.TabIndex = 12
        Me.LblScorecadre2.Text = "Label1"
        '
        'LblScorecadre3
        '
        Me.LblScorecadre3.Location = New System.Drawing.Point(592, 158)
        Me.LblScorecadre3.Name = "LblScorecadre3"
        Me.LblScorecadre3.Size = New System.Drawing.Size(53, 16)
        Me.LblScorecadre3.TabIndex = 13
        Me.LblScorecadre3.Text = "Label1"
        '
        'LblSer
        '
        Me.LblSer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LblSer.Font = New System.Drawing.Font("Arial", 16.2!, System.Drawing.FontStyle.Bold)
        Me.LblSer.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.LblSer.Location = New System.Drawing.Point(288, 267)
        Me.LblSer.Margin = New System.Windows.Forms.Padding(0)
        Me.LblSer.Name = "LblSer"
        Me.LblSer.Size = New System.Drawing.Size(66, 24)
        Me.LblSer.TabIndex = 14
        Me.LblSer.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblSerie1
        '
        Me.LblSerie1.Location = New System.Drawing.Point(167, 81)
        Me.LblSerie1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblSerie1.Name = "LblSerie1"
        Me.LblSerie1.Size = New System.Drawing.Size(45, 15)
        Me.LblSerie1.TabIndex = 15
        Me.LblSerie1.Text = "Label1"
        Me.LblSerie1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblSerie2
        '
        Me.LblSerie2.Location = New System.Drawing.Point(391, 6)
        Me.LblSerie2.Name = "LblSerie2"
        Me.LblSerie2.Size = New System.Drawing.Size(48, 22)
        Me.LblSerie2.TabIndex = 16
        Me.LblSerie2.Text = "Label1"
        Me.LblSerie2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LblSerie3
        '
        Me.LblSerie3.Location = New System.Drawing.Point(667, 86)
        Me.LblSerie3.Name = "LblSerie3"
        Me.LblSerie3.Size = New System.Drawing.Size(46, 19)
        Me.LblSerie3.TabIndex = 17
        Me.LblSerie3.Text = "Label1"
        Me.LblSerie3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'ImgMoins
        '
        Me.ImgMoins.Location = New System.Drawing.Point(369, 209)
        Me.ImgMoins.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgMoins.Name = "ImgMoins"
        Me.ImgMoins.Size = New System.Drawing.Size(58, 36)
        Me.ImgMoins.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgMoins.TabIndex = 22
        Me.ImgMoins.TabStop = False
        '
        'ImgPlus
        '
        Me.ImgPlus.Location = New System.Drawing.Point(508, 206)
        Me.ImgPlus.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgPlus.Name = "ImgPlus"
        Me.ImgPlus.Size = New System.Drawing.Size(84, 38)
        Me.ImgPlus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgPlus.TabIndex = 23
        Me.ImgPlus.TabStop = False
        '
        'ImgValide
        '
        Me.ImgValide.Location = New System.Drawing.Point(453, 262)
        Me.ImgValide.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgValide.Name = "ImgValide"
        Me.ImgValide.Size = New System.Drawing.Size(66, 29)
        Me.ImgValide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgValide.TabIndex = 24
        Me.ImgValide.TabStop = False
        '
        'ImgPlusPlus
        '
        Me.ImgPlusPlus.Location = New System.Drawing.Point(370, 82)
        Me.ImgPlusPlus.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgPlusPlus.Name = "ImgPlusPlus"
        Me.ImgPlusPlus.Size = New System.Drawing.Size(83, 24)
        Me.ImgPlusPlus.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgPlusPlus.TabIndex = 25
        Me.ImgPlusPlus.TabStop = False
        '
        'ImgMoinRep
        '
        Me.ImgMoinRep.Location = New System.Drawing.Point(233, 164)
        Me.ImgMoinRep.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgMoinRep.Name = "ImgMoinRep"
        Me.ImgMoinRep.Size = New System.Drawing.Size(26, 18)
        Me.ImgMoinRep.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgMoinRep.TabIndex = 26
        Me.ImgMoinRep.TabStop = False
        '
        'ImgPlusRep
        '
        Me.ImgPlusRep.Location = New System.Drawing.Point(412, 159)
        Me.ImgPlusRep.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgPlusRep.Name = "ImgPlusRep"
        Me.ImgPlusRep.Size = New System.Drawing.Size(40, 14)
        Me.ImgPlusRep.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgPlusRep.TabIndex = 27
        Me.ImgPlusRep.TabStop = False
        '
        'ImgPlusScore1
        '
        Me.ImgPlusScore1.Location = New System.Drawing.Point(19, 182)
        Me.ImgPlusScore1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgPlusScore1.Name = "ImgPlusScore1"
        Me.ImgPlusScore1.Size = New System.Drawing.Size(52, 15)
        Me.ImgPlusScore1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgPlusScore1.TabIndex = 28
        Me.ImgPlusScore1.TabStop = False
        '
        'ImgPlusScore2
        '
        Me.ImgPlusScore2.Location = New System.Drawing.Point(6, 206)
        Me.ImgPlusScore2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgPlusScore2.Name = "ImgPlusScore2"
        Me.ImgPlusScore2.Size = New System.Drawing.Size(45, 28)
        Me.ImgPlusScore2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgPlusScore2.TabIndex = 29
        Me.ImgPlusScore2.TabStop = False
        '
        'ImgPlusScore3
        '
        Me.ImgPlusScore3.Location = New System.Drawing.Point(2, 242)
        Me.ImgPlusScore3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgPlusScore3.Name = "ImgPlusScore3"
        Me.ImgPlusScore3.Size = New System.Drawing.Size(48, 13)
        Me.ImgPlusScore3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgPlusScore3.TabIndex = 30
        Me.ImgPlusScore3.TabStop = False
        '
        'ImgMoinsScore1
        '
        Me.ImgMoinsScore1.Location = New System.Drawing.Point(95, 178)
        Me.ImgMoinsScore1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgMoinsScore1.Name = "ImgMoinsScore1"
        Me.ImgMoinsScore1.Size = New System.Drawing.Size(54, 18)
        Me.ImgMoinsScore1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgMoinsScore1.TabIndex = 31
        Me.ImgMoinsScore1.TabStop = False
        '
        'ImgMoinsScore2
        '
        Me.ImgMoinsScore2.Location = New System.Drawing.Point(76, 207)
        Me.ImgMoinsScore2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgMoinsScore2.Name = "ImgMoinsScore2"
        Me.ImgMoinsScore2.Size = New System.Drawing.Size(47, 15)
        Me.ImgMoinsScore2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgMoinsScore2.TabIndex = 32
        Me.ImgMoinsScore2.TabStop = False
        '
        'ImgMoinsScore3
        '
        Me.ImgMoinsScore3.Location = New System.Drawing.Point(72, 237)
        Me.ImgMoinsScore3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ImgMoinsScore3.Name = "ImgMoinsScore3"
        Me.ImgMoinsScore3.Size = New System.Drawing.Size(50, 18)
        Me.ImgMoinsScore3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgMoinsScore3.TabIndex = 33
        Me.ImgMoinsScore3.TabStop = False
        '
        'LblSet1
        '
        Me.LblSet1.Location = New System.Drawing.Point(13, 286)
        Me.LblSet1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblSet1.Name = "LblSet1"
        Me.LblSet1.Size = New System.Drawing.Size(38, 24)
        Me.LblSet1.TabIndex = 34
        Me.LblSet1.Text = "SET"
        Me.LblSet1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSet2
        '
        Me.LblSet2.Location = New System.Drawing.Point(61, 286)
        Me.LblSet2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblSet2.Name = "LblSet2"
        Me.LblSet2.Size = New System.Drawing.Size(38, 24)
        Me.LblSet2.TabIndex = 35
        Me.LblSet2.Text = "SET"
        Me.LblSet2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSet3
        '
        Me.LblSet3.Location = New System.Drawing.Point(116, 286)
        Me.LblSet3.Margin = New System.Windows.Forms.Padding(0)
        Me.LblSet3.Name = "LblSet3"
        Me.LblSet3.Size = New System.Drawing.Size(38, 24)
        Me.LblSet3.TabIndex = 36
        Me.LblSet3.Text = "SET"
        Me.LblSet3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblTitre1
        '
        Me.LblTitre1.BackColor = System.Drawing.SystemColors.Window
        Me.LblTitre1.Enabled = False
        Me.LblTitre1.Location = New System.Drawing.Point(24, 359)
        Me.LblTitre1.Name = "LblTitre1"
        Me.LblTitre1.Size = New System.Drawing.Size(91, 22)
        Me.LblTitre1.TabIndex = 50
        Me.LblTitre1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LblTitre1.Visible = False
        Me.LblTitre1.WordWrap = False
        '
        'LblTitre2
        '
        Me.LblTitre2.Enabled = False
        Me.LblTitre2.Location = New System.Drawing.Point(142, 364)
        Me.LblTitre2.Name = "LblTitre2"
        Me.LblTitre2.Size = New System.Drawing.Size(90, 22)
        Me.LblTitre2.TabIndex = 51
        Me.LblTitre2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LblTitre2.Visible = False
        Me.LblTitre2.WordWrap = False
        '
        'ImgClavier
        '
        Me.ImgClavier.Location = New System.Drawing.Point(25, 19)
        Me.ImgClavier.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgClavier.Name = "ImgClavier"
        Me.ImgClavier.Size = New System.Drawing.Size(39, 30)
        Me.ImgClavier.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgClavier.TabIndex = 45
        Me.ImgClavier.TabStop = False
        '
        'LblTitre3
        '
        Me.LblTitre3.Location = New System.Drawing.Point(253, 371)
        Me.LblTitre3.Name = "LblTitre3"
        Me.LblTitre3.Size = New System.Drawing.Size(90, 22)
        Me.LblTitre3.TabIndex = 53
        Me.LblTitre3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.LblTitre3.Visible = False
        Me.LblTitre3.WordWrap = False
        '
        'InfoTitre1
        '
        Me.InfoTitre1.Location = New System.Drawing.Point(22, 325)
        Me.InfoTitre1.Margin = New System.Windows.Forms.Padding(0)
        Me.InfoTitre1.Name = "InfoTitre1"
        Me.InfoTitre1.Size = New System.Drawing.Size(92, 19)
        Me.InfoTitre1.TabIndex = 45
        Me.InfoTitre1.Text = "Joueur1"
        Me.InfoTitre1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'InfoTitre2
        '
        Me.InfoTitre2.Location = New System.Drawing.Point(137, 325)
        Me.InfoTitre2.Margin = New System.Windows.Forms.Padding(0)
        Me.InfoTitre2.Name = "InfoTitre2"
        Me.InfoTitre2.Size = New System.Drawing.Size(96, 19)
        Me.InfoTitre2.TabIndex = 46
        Me.InfoTitre2.Text = "Joueur2"
        Me.InfoTitre2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'InfoTitre3
        '
        Me.InfoTitre3.Location = New System.Drawing.Point(256, 326)
        Me.InfoTitre3.Margin = New System.Windows.Forms.Padding(0)
        Me.InfoTitre3.Name = "InfoTitre3"
        Me.InfoTitre3.Size = New System.Drawing.Size(103, 18)
        Me.InfoTitre3.TabIndex = 47
        Me.InfoTitre3.Text = "Joueur3"
        Me.InfoTitre3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.InfoTitre3.UseWaitCursor = True
        '
        'ImgRotation
        '
        Me.ImgRotation.Location = New System.Drawing.Point(14, 67)
        Me.ImgRotation.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgRotation.Name = "ImgRotation"
        Me.ImgRotation.Size = New System.Drawing.Size(35, 19)
        Me.ImgRotation.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgRotation.TabIndex = 54
        Me.ImgRotation.TabStop = False
        '
        'ImgPlusDeux
        '
        Me.ImgPlusDeux.Location = New System.Drawing.Point(493, 78)
        Me.ImgPlusDeux.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgPlusDeux.Name = "ImgPlusDeux"
        Me.ImgPlusDeux.Size = New System.Drawing.Size(52, 37)
        Me.ImgPlusDeux.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgPlusDeux.TabIndex = 55
        Me.ImgPlusDeux.TabStop = False
        '
        'CboFlag
        '
        Me.CboFlag.FormattingEnabled = True
        Me.CboFlag.Location = New System.Drawing.Point(412, 91)
        Me.CboFlag.Margin = New System.Windows.Forms.Padding(0)
        Me.CboFlag.MaxDropDownItems = 10
        Me.CboFlag.Name = "CboFlag"
        Me.CboFlag.Size = New System.Drawing.Size(96, 24)
        Me.CboFlag.Sorted = True
        Me.CboFlag.TabIndex = 56
        Me.CboFlag.Visible = False
        '
        'ScoreModif
        '
        Me.ScoreModif.Location = New System.Drawing.Point(434, 362)
        Me.ScoreModif.Margin = New System.Windows.Forms.Padding(0)
        Me.ScoreModif.Name = "ScoreModif"
        Me.ScoreModif.Size = New System.Drawing.Size(110, 22)
        Me.ScoreModif.TabIndex = 58
        Me.ScoreModif.TabStop = False
        Me.ScoreModif.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ScoreModif.Visible = False
        Me.ScoreModif.WordWrap = False
        '
        'ImgIni
        '
        Me.ImgIni.Location = New System.Drawing.Point(124, 18)
        Me.ImgIni.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgIni.Name = "ImgIni"
        Me.ImgIni.Size = New System.Drawing.Size(44, 16)
        Me.ImgIni.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgIni.TabIndex = 59
        Me.ImgIni.TabStop = False
        '
        'CboNoms
        '
        Me.CboNoms.FormattingEnabled = True
        Me.CboNoms.Location = New System.Drawing.Point(634, 298)
        Me.CboNoms.Margin = New System.Windows.Forms.Padding(0)
        Me.CboNoms.Name = "CboNoms"
        Me.CboNoms.Size = New System.Drawing.Size(89, 24)
        Me.CboNoms.Sorted = True
        Me.CboNoms.TabIndex = 60
        Me.CboNoms.Visible = False
        '
        'ImgClick
        '
        Me.ImgClick.Location = New System.Drawing.Point(719, 188)
        Me.ImgClick.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgClick.Name = "ImgClick"
        Me.ImgClick.Size = New System.Drawing.Size(63, 45)
        Me.ImgClick.TabIndex = 61
        Me.ImgClick.Visible = False
        '
        'LblTimer
        '
        Me.LblTimer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblTimer.Location = New System.Drawing.Point(598, 182)
        Me.LblTimer.Name = "LblTimer"
        Me.LblTimer.Size = New System.Drawing.Size(208, 77)
        Me.LblTimer.TabIndex = 62
        Me.LblTimer.Text = "00:00"
        Me.LblTimer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgChrono
        '
        Me.ImgChrono.Location = New System.Drawing.Point(297, 428)
        Me.ImgChrono.Name = "ImgChrono"
        Me.ImgChrono.Size = New System.Drawing.Size(72, 23)
        Me.ImgChrono.TabIndex = 63
        Me.ImgChrono.TabStop = False
        '
        'ImgRazChrono
        '
        Me.ImgRazChrono.Location = New System.Drawing.Point(411, 427)
        Me.ImgRazChrono.Name = "ImgRazChrono"
        Me.ImgRazChrono.Size = New System.Drawing.Size(42, 23)
        Me.ImgRazChrono.TabIndex = 64
        Me.ImgRazChrono.TabStop = False
        '
        'PictBox
        '
        Me.PictBox.Location = New System.Drawing.Point(618, 16)
        Me.PictBox.Name = "PictBox"
        Me.PictBox.Size = New System.Drawing.Size(94, 33)
        Me.PictBox.TabIndex = 66
        Me.PictBox.TabStop = False
        Me.PictBox.Visible = False
        '
        'LblTemps
        '
        Me.LblTemps.Location = New System.Drawing.Point(255, 102)
        Me.LblTemps.Margin = New System.Windows.Forms.Padding(0)
        Me.LblTemps.Name = "LblTemps"
        Me.LblTemps.Size = New System.Drawing.Size(42, 28)
        Me.LblTemps.TabIndex = 67
        Me.LblTemps.Text = "Label1"
        Me.LblTemps.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ImgPlusEncours
        '
        Me.ImgPlusEncours.Location = New System.Drawing.Point(142, 206)
        Me.ImgPlusEncours.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgPlusEncours.Name = "ImgPlusEncours"
        Me.ImgPlusEncours.Size = New System.Drawing.Size(53, 16)
        Me.ImgPlusEncours.TabIndex = 68
        Me.ImgPlusEncours.TabStop = False
        '
        'ImgMoinsEncours
        '
        Me.ImgMoinsEncours.Location = New System.Drawing.Point(178, 236)
        Me.ImgMoinsEncours.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgMoinsEncours.Name = "ImgMoinsEncours"
        Me.ImgMoinsEncours.Size = New System.Drawing.Size(43, 18)
        Me.ImgMoinsEncours.TabIndex = 69
        Me.ImgMoinsEncours.TabStop = False
        '
        'ImgNoms
        '
        Me.ImgNoms.Location = New System.Drawing.Point(212, 28)
        Me.ImgNoms.Name = "ImgNoms"
        Me.ImgNoms.Size = New System.Drawing.Size(47, 39)
        Me.ImgNoms.TabIndex = 70
        Me.ImgNoms.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1120, 536)
        Me.ControlBox = False
        Me.Controls.Add(Me.ImgNoms)
        Me.Controls.Add(Me.ImgMoinsEncours)
        Me.Controls.Add(Me.ImgPlusEncours)
        Me.Controls.Add(Me.LblTemps)
        Me.Controls.Add(Me.PictBox)
        Me.Controls.Add(Me.ImgRazChrono)
        Me.Controls.Add(Me.ImgChrono)
        Me.Controls.Add(Me.LblTimer)
        Me.Controls.Add(Me.ImgClick)
        Me.Controls.Add(Me.CboNoms)
        Me.Controls.Add(Me.ImgIni)
        Me.Controls.Add(Me.ScoreModif)
        Me.Controls.Add(Me.CboFlag)
        Me.Controls.Add(Me.ImgPlusDeux)
        Me.Controls.Add(Me.ImgRotation)
        Me.Controls.Add(Me.InfoTitre3)
        Me.Controls.Add(Me.InfoTitre2)
        Me.Controls.Add(Me.InfoTitre1)
        Me.Controls.Add(Me.LblTitre3)
        Me.Controls.Add(Me.ImgClavier)
        Me.Controls.Add(Me.LblTitre2)
        Me.Controls.Add(Me.LblTitre1)
        Me.Controls.Add(Me.LblSet3)
        Me.Controls.Add(Me.LblSet2)
        Me.Controls.Add(Me.LblSet1)
        Me.Controls.Add(Me.ImgMoinsScore3)
        Me.Controls.Add(Me.ImgMoinsScore2)
        Me.Controls.Add(Me.ImgMoinsScore1)
        Me.Controls.Add(Me.ImgPlusScore3)
        Me.Controls.Add(Me.ImgPlusScore2)
        Me.Controls.Add(Me.ImgPlusScore1)
        Me.Controls.Add(Me.ImgPlusRep)
        Me.Controls.Add(Me.ImgMoinRep)
        Me.Controls.Add(Me.ImgPlusPlus)
        Me.Controls.Add(Me.ImgValide)
        Me.Controls.Add(Me.ImgPlus)
        Me.Controls.Add(Me.ImgMoins)
        Me.Controls.Add(Me.LblSerie3)
        Me.Controls.Add(Me.LblSerie2)
        Me.Controls.Add(Me.LblSerie1)
        Me.Controls.Add(Me.LblSer)
        Me.Controls.Add(Me.LblScorecadre3)
        Me.Controls.Add(Me.LblScorecadre2)
        Me.Controls.Add(Me.LblScorecadre1)
        Me.Controls.Add(Me.LblMoyenne3)
        Me.Controls.Add(Me.LblMoyenne2)
        Me.Controls.Add(Me.LblMoyenne1)
        Me.Controls.Add(Me.LblScore3)
        Me.Controls.Add(Me.LblScore2)
        Me.Controls.Add(Me.LblScore1)
        Me.Controls.Add(Me.LblNbReprises)
        Me.Controls.Add(Me.LblReprise)
        Me.Controls.Add(Me.ImgQuit)
        Me.Controls.Add(Me.ImgInit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        CType(Me.ImgInit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMoins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgValide, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlusPlus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMoinRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlusRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlusScore1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlusScore2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlusScore3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMoinsScore1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMoinsScore2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMoinsScore3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgClavier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgRotation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlusDeux, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgIni, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgChrono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgRazChrono, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgPlusEncours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgMoinsEncours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgNoms, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImgInit As System.Windows.Forms.PictureBox
    Friend WithEvents ImgQuit As System.Windows.Forms.PictureBox
    Friend WithEvents LblReprise As System.Windows.Forms.Label
    Friend WithEvents LblNbReprises As System.Windows.Forms.Label
    Friend WithEvents LblScore1 As System.Windows.Forms.Label
    Friend WithEvents LblScore2 As System.Windows.Forms.Label
    Friend WithEvents LblScore3 As System.Windows.Forms.Label
    Friend WithEvents LblMoyenne1 As System.Windows.Forms.Label
    Friend WithEvents LblMoyenne2 As System.Windows.Forms.Label
    Friend WithEvents LblMoyenne3 As System.Windows.Forms.Label
    Friend WithEvents LblScorecadre1 As System.Windows.Forms.Label
    Friend WithEvents LblScorecadre2 As System.Windows.Forms.Label
    Friend WithEvents LblScorecadre3 As System.Windows.Forms.Label
    Friend WithEvents LblSer As System.Windows.Forms.Label
    Friend WithEvents LblSerie1 As System.Windows.Forms.Label
    Friend WithEvents LblSerie2 As System.Windows.Forms.Label
    Friend WithEvents LblSerie3 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents ImgMoins As System.Windows.Forms.PictureBox
    Friend WithEvents ImgPlus As System.Windows.Forms.PictureBox
    Friend WithEvents ImgValide As System.Windows.Forms.PictureBox
    Friend WithEvents ImgPlusPlus As System.Windows.Forms.PictureBox
    Friend WithEvents ImgMoinRep As System.Windows.Forms.PictureBox
    Friend WithEvents ImgPlusRep As System.Windows.Forms.PictureBox
    Friend WithEvents ImgPlusScore1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgPlusScore2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgPlusScore3 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgMoinsScore1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgMoinsScore2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgMoinsScore3 As System.Windows.Forms.PictureBox
    Friend WithEvents LblSet1 As System.Windows.Forms.Label
    Friend WithEvents LblSet2 As System.Windows.Forms.Label
    Friend WithEvents LblSet3 As System.Windows.Forms.Label
    Friend WithEvents LblTitre1 As System.Windows.Forms.TextBox
    Friend WithEvents LblTitre2 As System.Windows.Forms.TextBox
    Friend WithEvents ImgClavier As System.Windows.Forms.PictureBox
    Friend WithEvents LblTitre3 As System.Windows.Forms.TextBox
    Friend WithEvents InfoTitre1 As System.Windows.Forms.Label
    Friend WithEvents InfoTitre2 As System.Windows.Forms.Label
    Friend WithEvents InfoTitre3 As System.Windows.Forms.Label

    Friend WithEvents ImgRotation As System.Windows.Forms.PictureBox
    Friend WithEvents ImgPlusDeux As System.Windows.Forms.PictureBox
    Friend WithEvents CboFlag As System.Windows.Forms.ComboBox
    Friend WithEvents ScoreModif As System.Windows.Forms.TextBox
    Friend WithEvents ImgIni As System.Windows.Forms.PictureBox
    Friend WithEvents CboNoms As System.Windows.Forms.ComboBox
    Friend WithEvents ImgClick As System.Windows.Forms.Label
    Friend WithEvents LblTimer As System.Windows.Forms.Label
    Friend WithEvents ImgChrono As System.Windows.Forms.PictureBox
    Friend WithEvents ImgRazChrono As System.Windows.Forms.PictureBox
    Friend WithEvents PictBox As System.Windows.Forms.PictureBox
    Friend WithEvents LblTemps As System.Windows.Forms.Label
    Friend WithEvents ImgPlusEncours As System.Windows.Forms.PictureBox
    Friend WithEvents ImgMoinsEncours As System.Windows.Forms.PictureBox
    Friend WithEvents ImgNoms As System.Windows.Forms.PictureBox

End Class
