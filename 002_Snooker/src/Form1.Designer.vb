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
        components = New ComponentModel.Container()
        PnlParam = New Panel()
        LblNbSet = New Label()
        CboNbSet = New ComboBox()
        Label1 = New Label()
        CboTemps = New ComboBox()
        LblEchauf = New Label()
        Lb2 = New Label()
        Lb1 = New Label()
        CboNomJ2 = New ComboBox()
        CboNomJ1 = New ComboBox()
        LblScore2 = New Label()
        LblScore1 = New Label()
        LblNom2 = New Label()
        LblNom1 = New Label()
        PictJou1 = New PictureBox()
        PictJou2 = New PictureBox()
        ImgClav = New PictureBox()
        ImgQuit = New PictureBox()
        ImgInit = New PictureBox()
        PictFlag2 = New PictureBox()
        PictFlag1 = New PictureBox()
        ImgParam = New PictureBox()
        LblEcar = New Label()
        LblRest = New Label()
        LblSerie = New Label()
        ImgJaune = New PictureBox()
        ImgBlanc = New PictureBox()
        LstNomTri = New ListBox()
        LblFinPartie = New Label()
        LblTitre = New Label()
        LblNbSet1 = New Label()
        LblNbSet2 = New Label()
        LblTotSet = New Label()
        LblBestSer1 = New Label()
        LblBestSer2 = New Label()
        Lblecar1 = New Label()
        Lblecar2 = New Label()
        LblEncour = New Label()
        PnlBilles = New Panel()
        ImgBille = New PictureBox()
        ImgRaz = New PictureBox()
        Timer5 = New Timer(components)
        PnlParam.SuspendLayout()
        CType(PictJou1, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictJou2, ComponentModel.ISupportInitialize).BeginInit()
        CType(ImgClav, ComponentModel.ISupportInitialize).BeginInit()
        CType(ImgQuit, ComponentModel.ISupportInitialize).BeginInit()
        CType(ImgInit, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictFlag2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictFlag1, ComponentModel.ISupportInitialize).BeginInit()
        CType(ImgParam, ComponentModel.ISupportInitialize).BeginInit()
        CType(ImgJaune, ComponentModel.ISupportInitialize).BeginInit()
        CType(ImgBlanc, ComponentModel.ISupportInitialize).BeginInit()
        CType(ImgBille, ComponentModel.ISupportInitialize).BeginInit()
        CType(ImgRaz, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' PnlParam
        ' 
        PnlParam.BorderStyle = BorderStyle.FixedSingle
        PnlParam.Controls.Add(LblNbSet)
        PnlParam.Controls.Add(CboNbSet)
        PnlParam.Controls.Add(Label1)
        PnlParam.Controls.Add(CboTemps)
        PnlParam.Controls.Add(LblEchauf)
        PnlParam.Controls.Add(Lb2)
        PnlParam.Controls.Add(Lb1)
        PnlParam.Controls.Add(CboNomJ2)
        PnlParam.Controls.Add(CboNomJ1)
        PnlParam.Location = New Point(12, 282)
        PnlParam.Name = "PnlParam"
        PnlParam.Size = New Size(275, 201)
        PnlParam.TabIndex = 12
        PnlParam.Visible = False
        ' 
        ' LblNbSet
        ' 
        LblNbSet.Font = New Font("Arial", 9F)
        LblNbSet.Location = New Point(39, 21)
        LblNbSet.Name = "LblNbSet"
        LblNbSet.Size = New Size(219, 25)
        LblNbSet.TabIndex = 31
        LblNbSet.Text = "Nombre de Sets (Frames)"
        LblNbSet.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CboNbSet
        ' 
        CboNbSet.Font = New Font("Arial", 9F)
        CboNbSet.FormattingEnabled = True
        CboNbSet.Location = New Point(105, 51)
        CboNbSet.Name = "CboNbSet"
        CboNbSet.Size = New Size(67, 25)
        CboNbSet.TabIndex = 30
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Location = New Point(235, 203)
        Label1.Name = "Label1"
        Label1.Size = New Size(25, 20)
        Label1.TabIndex = 25
        Label1.Text = "(s)"
        Label1.Visible = False
        ' 
        ' CboTemps
        ' 
        CboTemps.Font = New Font("Arial", 9F)
        CboTemps.FormattingEnabled = True
        CboTemps.Location = New Point(162, 200)
        CboTemps.Name = "CboTemps"
        CboTemps.Size = New Size(67, 25)
        CboTemps.TabIndex = 23
        CboTemps.Visible = False
        ' 
        ' LblEchauf
        ' 
        LblEchauf.Font = New Font("Arial", 9F)
        LblEchauf.Location = New Point(3, 203)
        LblEchauf.Name = "LblEchauf"
        LblEchauf.Size = New Size(153, 21)
        LblEchauf.TabIndex = 22
        LblEchauf.Text = "Temps Echauffement"
        LblEchauf.Visible = False
        ' 
        ' Lb2
        ' 
        Lb2.ImeMode = ImeMode.NoControl
        Lb2.Location = New Point(8, 152)
        Lb2.Name = "Lb2"
        Lb2.Size = New Size(25, 23)
        Lb2.TabIndex = 20
        Lb2.Text = "J2"
        Lb2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Lb1
        ' 
        Lb1.Location = New Point(10, 95)
        Lb1.Name = "Lb1"
        Lb1.Size = New Size(25, 23)
        Lb1.TabIndex = 19
        Lb1.Text = "J1"
        Lb1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' CboNomJ2
        ' 
        CboNomJ2.FormattingEnabled = True
        CboNomJ2.Location = New Point(39, 146)
        CboNomJ2.Name = "CboNomJ2"
        CboNomJ2.Size = New Size(219, 28)
        CboNomJ2.TabIndex = 18
        ' 
        ' CboNomJ1
        ' 
        CboNomJ1.FormattingEnabled = True
        CboNomJ1.Location = New Point(41, 90)
        CboNomJ1.Name = "CboNomJ1"
        CboNomJ1.Size = New Size(219, 28)
        CboNomJ1.TabIndex = 17
        ' 
        ' LblScore2
        ' 
        LblScore2.BorderStyle = BorderStyle.FixedSingle
        LblScore2.Font = New Font("Arial", 72F, FontStyle.Bold)
        LblScore2.Location = New Point(783, 136)
        LblScore2.Name = "LblScore2"
        LblScore2.Size = New Size(355, 220)
        LblScore2.TabIndex = 11
        LblScore2.Text = "00"
        LblScore2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblScore1
        ' 
        LblScore1.BorderStyle = BorderStyle.FixedSingle
        LblScore1.Font = New Font("Arial", 72F, FontStyle.Bold)
        LblScore1.Location = New Point(314, 144)
        LblScore1.Name = "LblScore1"
        LblScore1.Size = New Size(330, 228)
        LblScore1.TabIndex = 10
        LblScore1.Text = "00"
        LblScore1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblNom2
        ' 
        LblNom2.Location = New Point(679, 27)
        LblNom2.Name = "LblNom2"
        LblNom2.Size = New Size(450, 39)
        LblNom2.TabIndex = 14
        LblNom2.Text = "Nom2"
        LblNom2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblNom1
        ' 
        LblNom1.Location = New Point(166, 25)
        LblNom1.Name = "LblNom1"
        LblNom1.Size = New Size(429, 39)
        LblNom1.TabIndex = 13
        LblNom1.Text = "Nom1"
        LblNom1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' PictJou1
        ' 
        PictJou1.Location = New Point(494, 15)
        PictJou1.Name = "PictJou1"
        PictJou1.Size = New Size(75, 73)
        PictJou1.TabIndex = 16
        PictJou1.TabStop = False
        ' 
        ' PictJou2
        ' 
        PictJou2.Location = New Point(1087, 27)
        PictJou2.Name = "PictJou2"
        PictJou2.Size = New Size(91, 118)
        PictJou2.TabIndex = 15
        PictJou2.TabStop = False
        ' 
        ' ImgClav
        ' 
        ImgClav.Location = New Point(938, 527)
        ImgClav.Name = "ImgClav"
        ImgClav.Size = New Size(121, 22)
        ImgClav.TabIndex = 23
        ImgClav.TabStop = False
        ' 
        ' ImgQuit
        ' 
        ImgQuit.Location = New Point(39, 530)
        ImgQuit.Name = "ImgQuit"
        ImgQuit.Size = New Size(72, 31)
        ImgQuit.TabIndex = 22
        ImgQuit.TabStop = False
        ' 
        ' ImgInit
        ' 
        ImgInit.Location = New Point(1076, 520)
        ImgInit.Name = "ImgInit"
        ImgInit.Size = New Size(62, 29)
        ImgInit.TabIndex = 21
        ImgInit.TabStop = False
        ' 
        ' PictFlag2
        ' 
        PictFlag2.BorderStyle = BorderStyle.FixedSingle
        PictFlag2.Location = New Point(980, 79)
        PictFlag2.Name = "PictFlag2"
        PictFlag2.Size = New Size(100, 54)
        PictFlag2.TabIndex = 25
        PictFlag2.TabStop = False
        ' 
        ' PictFlag1
        ' 
        PictFlag1.BorderStyle = BorderStyle.FixedSingle
        PictFlag1.Location = New Point(29, 15)
        PictFlag1.Name = "PictFlag1"
        PictFlag1.Size = New Size(131, 58)
        PictFlag1.TabIndex = 24
        PictFlag1.TabStop = False
        ' 
        ' ImgParam
        ' 
        ImgParam.BorderStyle = BorderStyle.FixedSingle
        ImgParam.Location = New Point(143, 520)
        ImgParam.Name = "ImgParam"
        ImgParam.Size = New Size(99, 33)
        ImgParam.TabIndex = 28
        ImgParam.TabStop = False
        ' 
        ' LblEcar
        ' 
        LblEcar.BorderStyle = BorderStyle.FixedSingle
        LblEcar.Font = New Font("Arial", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LblEcar.Location = New Point(501, 448)
        LblEcar.Name = "LblEcar"
        LblEcar.Size = New Size(306, 35)
        LblEcar.TabIndex = 29
        LblEcar.Text = "ECART"
        LblEcar.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblRest
        ' 
        LblRest.BorderStyle = BorderStyle.FixedSingle
        LblRest.Font = New Font("Arial", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LblRest.Location = New Point(512, 502)
        LblRest.Name = "LblRest"
        LblRest.Size = New Size(282, 36)
        LblRest.TabIndex = 30
        LblRest.Text = "RESTE : 147"
        LblRest.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblSerie
        ' 
        LblSerie.BorderStyle = BorderStyle.FixedSingle
        LblSerie.Font = New Font("Arial", 12F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        LblSerie.Location = New Point(566, 392)
        LblSerie.Name = "LblSerie"
        LblSerie.Size = New Size(246, 34)
        LblSerie.TabIndex = 31
        LblSerie.Text = "Meilleure Reprise"
        LblSerie.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' ImgJaune
        ' 
        ImgJaune.Location = New Point(380, 530)
        ImgJaune.Margin = New Padding(0)
        ImgJaune.Name = "ImgJaune"
        ImgJaune.Size = New Size(56, 27)
        ImgJaune.SizeMode = PictureBoxSizeMode.StretchImage
        ImgJaune.TabIndex = 33
        ImgJaune.TabStop = False
        ' 
        ' ImgBlanc
        ' 
        ImgBlanc.Location = New Point(314, 524)
        ImgBlanc.Margin = New Padding(0)
        ImgBlanc.Name = "ImgBlanc"
        ImgBlanc.Size = New Size(42, 29)
        ImgBlanc.SizeMode = PictureBoxSizeMode.StretchImage
        ImgBlanc.TabIndex = 32
        ImgBlanc.TabStop = False
        ' 
        ' LstNomTri
        ' 
        LstNomTri.FormattingEnabled = True
        LstNomTri.Location = New Point(970, 402)
        LstNomTri.Name = "LstNomTri"
        LstNomTri.Size = New Size(188, 24)
        LstNomTri.TabIndex = 34
        LstNomTri.Visible = False
        ' 
        ' LblFinPartie
        ' 
        LblFinPartie.BorderStyle = BorderStyle.FixedSingle
        LblFinPartie.Location = New Point(236, 79)
        LblFinPartie.Name = "LblFinPartie"
        LblFinPartie.Size = New Size(51, 54)
        LblFinPartie.TabIndex = 37
        LblFinPartie.Text = "Fin"
        LblFinPartie.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblTitre
        ' 
        LblTitre.BorderStyle = BorderStyle.FixedSingle
        LblTitre.Location = New Point(405, 85)
        LblTitre.Name = "LblTitre"
        LblTitre.Size = New Size(360, 33)
        LblTitre.TabIndex = 38
        LblTitre.Text = "LabelTitre"
        LblTitre.TextAlign = ContentAlignment.MiddleCenter
        LblTitre.Visible = False
        ' 
        ' LblNbSet1
        ' 
        LblNbSet1.BorderStyle = BorderStyle.FixedSingle
        LblNbSet1.Location = New Point(650, 311)
        LblNbSet1.Name = "LblNbSet1"
        LblNbSet1.Size = New Size(61, 45)
        LblNbSet1.TabIndex = 39
        LblNbSet1.Text = "nbset1"
        LblNbSet1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblNbSet2
        ' 
        LblNbSet2.BorderStyle = BorderStyle.FixedSingle
        LblNbSet2.Location = New Point(716, 225)
        LblNbSet2.Name = "LblNbSet2"
        LblNbSet2.Size = New Size(61, 45)
        LblNbSet2.TabIndex = 40
        LblNbSet2.Text = "nbset2"
        LblNbSet2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblTotSet
        ' 
        LblTotSet.BorderStyle = BorderStyle.FixedSingle
        LblTotSet.Location = New Point(677, 165)
        LblTotSet.Name = "LblTotSet"
        LblTotSet.Size = New Size(88, 43)
        LblTotSet.TabIndex = 41
        LblTotSet.Text = "Label2"
        LblTotSet.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblBestSer1
        ' 
        LblBestSer1.BorderStyle = BorderStyle.FixedSingle
        LblBestSer1.Location = New Point(347, 400)
        LblBestSer1.Name = "LblBestSer1"
        LblBestSer1.Size = New Size(61, 43)
        LblBestSer1.TabIndex = 42
        LblBestSer1.Text = "Best1"
        LblBestSer1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblBestSer2
        ' 
        LblBestSer2.BorderStyle = BorderStyle.FixedSingle
        LblBestSer2.Location = New Point(849, 392)
        LblBestSer2.Name = "LblBestSer2"
        LblBestSer2.Size = New Size(61, 43)
        LblBestSer2.TabIndex = 43
        LblBestSer2.Text = "Best2"
        LblBestSer2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Lblecar1
        ' 
        Lblecar1.BorderStyle = BorderStyle.FixedSingle
        Lblecar1.Font = New Font("Arial", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Lblecar1.Location = New Point(418, 460)
        Lblecar1.Name = "Lblecar1"
        Lblecar1.Size = New Size(39, 31)
        Lblecar1.TabIndex = 44
        Lblecar1.Text = "000"
        Lblecar1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Lblecar2
        ' 
        Lblecar2.BorderStyle = BorderStyle.FixedSingle
        Lblecar2.Font = New Font("Arial", 18F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Lblecar2.Location = New Point(871, 469)
        Lblecar2.Name = "Lblecar2"
        Lblecar2.Size = New Size(39, 31)
        Lblecar2.TabIndex = 45
        Lblecar2.Text = "000"
        Lblecar2.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' LblEncour
        ' 
        LblEncour.BorderStyle = BorderStyle.FixedSingle
        LblEncour.Location = New Point(730, 347)
        LblEncour.Name = "LblEncour"
        LblEncour.Size = New Size(41, 22)
        LblEncour.TabIndex = 46
        LblEncour.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' PnlBilles
        ' 
        PnlBilles.Location = New Point(74, 190)
        PnlBilles.Margin = New Padding(0)
        PnlBilles.Name = "PnlBilles"
        PnlBilles.Size = New Size(158, 38)
        PnlBilles.TabIndex = 48
        ' 
        ' ImgBille
        ' 
        ImgBille.Location = New Point(980, 449)
        ImgBille.Margin = New Padding(0)
        ImgBille.Name = "ImgBille"
        ImgBille.Size = New Size(62, 42)
        ImgBille.SizeMode = PictureBoxSizeMode.StretchImage
        ImgBille.TabIndex = 50
        ImgBille.TabStop = False
        ' 
        ' ImgRaz
        ' 
        ImgRaz.Location = New Point(1089, 458)
        ImgRaz.Name = "ImgRaz"
        ImgRaz.Size = New Size(50, 28)
        ImgRaz.TabIndex = 51
        ImgRaz.TabStop = False
        ' 
        ' Timer5
        ' 
        Timer5.Enabled = True
        Timer5.Interval = 1000
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(8F, 20F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1216, 633)
        ControlBox = False
        Controls.Add(ImgRaz)
        Controls.Add(ImgBille)
        Controls.Add(PnlBilles)
        Controls.Add(LblEncour)
        Controls.Add(Lblecar2)
        Controls.Add(Lblecar1)
        Controls.Add(LblBestSer2)
        Controls.Add(LblBestSer1)
        Controls.Add(LblTotSet)
        Controls.Add(LblNbSet2)
        Controls.Add(LblNbSet1)
        Controls.Add(LblTitre)
        Controls.Add(LblFinPartie)
        Controls.Add(LstNomTri)
        Controls.Add(ImgJaune)
        Controls.Add(ImgBlanc)
        Controls.Add(LblSerie)
        Controls.Add(LblRest)
        Controls.Add(LblEcar)
        Controls.Add(ImgParam)
        Controls.Add(PictFlag2)
        Controls.Add(PictFlag1)
        Controls.Add(ImgClav)
        Controls.Add(ImgQuit)
        Controls.Add(ImgInit)
        Controls.Add(PictJou1)
        Controls.Add(PictJou2)
        Controls.Add(LblNom2)
        Controls.Add(LblNom1)
        Controls.Add(PnlParam)
        Controls.Add(LblScore2)
        Controls.Add(LblScore1)
        FormBorderStyle = FormBorderStyle.None
        Name = "Form1"
        ShowInTaskbar = False
        Text = "SNOOKER"
        PnlParam.ResumeLayout(False)
        PnlParam.PerformLayout()
        CType(PictJou1, ComponentModel.ISupportInitialize).EndInit()
        CType(PictJou2, ComponentModel.ISupportInitialize).EndInit()
        CType(ImgClav, ComponentModel.ISupportInitialize).EndInit()
        CType(ImgQuit, ComponentModel.ISupportInitialize).EndInit()
        CType(ImgInit, ComponentModel.ISupportInitialize).EndInit()
        CType(PictFlag2, ComponentModel.ISupportInitialize).EndInit()
        CType(PictFlag1, ComponentModel.ISupportInitialize).EndInit()
        CType(ImgParam, ComponentModel.ISupportInitialize).EndInit()
        CType(ImgJaune, ComponentModel.ISupportInitialize).EndInit()
        CType(ImgBlanc, ComponentModel.ISupportInitialize).EndInit()
        CType(ImgBille, ComponentModel.ISupportInitialize).EndInit()
        CType(ImgRaz, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub
    Friend WithEvents PnlParam As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents CboTemps As ComboBox
    Friend WithEvents LblEchauf As Label
    Friend WithEvents Lb2 As Label
    Friend WithEvents Lb1 As Label
    Friend WithEvents CboNomJ2 As ComboBox
    Friend WithEvents CboNomJ1 As ComboBox
    Friend WithEvents LblScore2 As Label
    Friend WithEvents LblScore1 As Label
    Friend WithEvents LblNom2 As Label
    Friend WithEvents LblNom1 As Label
    Friend WithEvents PictJou1 As PictureBox
    Friend WithEvents PictJou2 As PictureBox
    Friend WithEvents ImgClav As PictureBox
    Friend WithEvents ImgQuit As PictureBox
    Friend WithEvents ImgInit As PictureBox
    Friend WithEvents PictFlag2 As PictureBox
    Friend WithEvents PictFlag1 As PictureBox
    Friend WithEvents LblNbSet As Label
    Friend WithEvents CboNbSet As ComboBox
    Friend WithEvents ImgParam As PictureBox
    Friend WithEvents LblEcar As Label
    Friend WithEvents LblRest As Label
    Friend WithEvents LblSerie As Label
    Friend WithEvents ImgJaune As PictureBox
    Friend WithEvents ImgBlanc As PictureBox
    Friend WithEvents LstNomTri As ListBox
    Friend WithEvents LblFinPartie As Label
    Friend WithEvents LblTitre As Label
    Friend WithEvents LblNbSet1 As Label
    Friend WithEvents LblNbSet2 As Label
    Friend WithEvents LblTotSet As Label
    Friend WithEvents LblBestSer1 As Label
    Friend WithEvents LblBestSer2 As Label
    Friend WithEvents Lblecar1 As Label
    Friend WithEvents Lblecar2 As Label
    Friend WithEvents LblEncour As Label
    Friend WithEvents PnlBilles As Panel
    Friend WithEvents ImgBille As PictureBox
    Friend WithEvents ImgRaz As PictureBox
    Friend WithEvents Timer5 As Timer

End Class
