<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form1 remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Me.CboimaJ1 = New System.Windows.Forms.ComboBox()
        Me.CboimaJ2 = New System.Windows.Forms.ComboBox()
        Me.CboimaJ3 = New System.Windows.Forms.ComboBox()
        Me.CboimaJ4 = New System.Windows.Forms.ComboBox()
        Me.CboPaysJ1 = New System.Windows.Forms.ComboBox()
        Me.CboPaysJ2 = New System.Windows.Forms.ComboBox()
        Me.CboPaysJ3 = New System.Windows.Forms.ComboBox()
        Me.CboPaysJ4 = New System.Windows.Forms.ComboBox()
        Me.TxtNomJ1 = New System.Windows.Forms.TextBox()
        Me.TxtNomJ2 = New System.Windows.Forms.TextBox()
        Me.TxtNomJ3 = New System.Windows.Forms.TextBox()
        Me.TxtNomJ4 = New System.Windows.Forms.TextBox()
        Me.PctImaJ1 = New System.Windows.Forms.PictureBox()
        Me.PctImaJ2 = New System.Windows.Forms.PictureBox()
        Me.PctImaJ3 = New System.Windows.Forms.PictureBox()
        Me.PctImaJ4 = New System.Windows.Forms.PictureBox()
        Me.PctFlagJ1 = New System.Windows.Forms.PictureBox()
        Me.PctFlagJ2 = New System.Windows.Forms.PictureBox()
        Me.PctFlagJ3 = New System.Windows.Forms.PictureBox()
        Me.PctFlagJ4 = New System.Windows.Forms.PictureBox()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.CboClubPays1 = New System.Windows.Forms.ComboBox()
        Me.CboClubPays2 = New System.Windows.Forms.ComboBox()
        Me.CboClubPays3 = New System.Windows.Forms.ComboBox()
        Me.CboClubPays4 = New System.Windows.Forms.ComboBox()
        Me.LblDureeMiTan = New System.Windows.Forms.Label()
        Me.CboDurMiTan = New System.Windows.Forms.ComboBox()
        Me.LblNbTimOut = New System.Windows.Forms.Label()
        Me.CboNTimeOut = New System.Windows.Forms.ComboBox()
        Me.LblDurTO = New System.Windows.Forms.Label()
        Me.CboDurTO = New System.Windows.Forms.ComboBox()
        Me.CboLblMiTan = New System.Windows.Forms.ComboBox()
        Me.LblNbPoint = New System.Windows.Forms.Label()
        Me.CboNbPoint = New System.Windows.Forms.ComboBox()
        Me.ImgTirage = New System.Windows.Forms.PictureBox()
        Me.LblOrdre1 = New System.Windows.Forms.Label()
        Me.LblOrdre2 = New System.Windows.Forms.Label()
        Me.LblOrdre3 = New System.Windows.Forms.Label()
        Me.LblOrdre4 = New System.Windows.Forms.Label()
        Me.ImgValider = New System.Windows.Forms.PictureBox()
        Me.ImgNoClavier = New System.Windows.Forms.PictureBox()
        Me.ImgQuit = New System.Windows.Forms.PictureBox()
        Me.ImgInit = New System.Windows.Forms.PictureBox()
        CType(Me.PctImaJ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PctImaJ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PctImaJ3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PctImaJ4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PctFlagJ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PctFlagJ2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PctFlagJ3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PctFlagJ4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgTirage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgValider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgNoClavier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgQuit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImgInit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CboimaJ1
        '
        Me.CboimaJ1.FormattingEnabled = True
        Me.CboimaJ1.Location = New System.Drawing.Point(66, 368)
        Me.CboimaJ1.Name = "CboimaJ1"
        Me.CboimaJ1.Size = New System.Drawing.Size(158, 24)
        Me.CboimaJ1.Sorted = True
        Me.CboimaJ1.TabIndex = 0
        '
        'CboimaJ2
        '
        Me.CboimaJ2.FormattingEnabled = True
        Me.CboimaJ2.Location = New System.Drawing.Point(318, 368)
        Me.CboimaJ2.Name = "CboimaJ2"
        Me.CboimaJ2.Size = New System.Drawing.Size(158, 24)
        Me.CboimaJ2.Sorted = True
        Me.CboimaJ2.TabIndex = 1
        '
        'CboimaJ3
        '
        Me.CboimaJ3.FormattingEnabled = True
        Me.CboimaJ3.Location = New System.Drawing.Point(559, 368)
        Me.CboimaJ3.Name = "CboimaJ3"
        Me.CboimaJ3.Size = New System.Drawing.Size(158, 24)
        Me.CboimaJ3.Sorted = True
        Me.CboimaJ3.TabIndex = 2
        '
        'CboimaJ4
        '
        Me.CboimaJ4.FormattingEnabled = True
        Me.CboimaJ4.Location = New System.Drawing.Point(809, 368)
        Me.CboimaJ4.Name = "CboimaJ4"
        Me.CboimaJ4.Size = New System.Drawing.Size(158, 24)
        Me.CboimaJ4.Sorted = True
        Me.CboimaJ4.TabIndex = 3
        '
        'CboPaysJ1
        '
        Me.CboPaysJ1.FormattingEnabled = True
        Me.CboPaysJ1.Location = New System.Drawing.Point(66, 171)
        Me.CboPaysJ1.Name = "CboPaysJ1"
        Me.CboPaysJ1.Size = New System.Drawing.Size(157, 24)
        Me.CboPaysJ1.Sorted = True
        Me.CboPaysJ1.TabIndex = 4
        '
        'CboPaysJ2
        '
        Me.CboPaysJ2.FormattingEnabled = True
        Me.CboPaysJ2.Location = New System.Drawing.Point(318, 171)
        Me.CboPaysJ2.Name = "CboPaysJ2"
        Me.CboPaysJ2.Size = New System.Drawing.Size(157, 24)
        Me.CboPaysJ2.Sorted = True
        Me.CboPaysJ2.TabIndex = 5
        '
        'CboPaysJ3
        '
        Me.CboPaysJ3.FormattingEnabled = True
        Me.CboPaysJ3.Location = New System.Drawing.Point(560, 171)
        Me.CboPaysJ3.Name = "CboPaysJ3"
        Me.CboPaysJ3.Size = New System.Drawing.Size(157, 24)
        Me.CboPaysJ3.Sorted = True
        Me.CboPaysJ3.TabIndex = 6
        '
        'CboPaysJ4
        '
        Me.CboPaysJ4.FormattingEnabled = True
        Me.CboPaysJ4.Location = New System.Drawing.Point(810, 171)
        Me.CboPaysJ4.Name = "CboPaysJ4"
        Me.CboPaysJ4.Size = New System.Drawing.Size(157, 24)
        Me.CboPaysJ4.Sorted = True
        Me.CboPaysJ4.TabIndex = 7
        '
        'TxtNomJ1
        '
        Me.TxtNomJ1.Location = New System.Drawing.Point(69, 444)
        Me.TxtNomJ1.MaxLength = 50
        Me.TxtNomJ1.Name = "TxtNomJ1"
        Me.TxtNomJ1.Size = New System.Drawing.Size(154, 22)
        Me.TxtNomJ1.TabIndex = 8
        Me.TxtNomJ1.Text = "Joueur 1"
        '
        'TxtNomJ2
        '
        Me.TxtNomJ2.Location = New System.Drawing.Point(318, 444)
        Me.TxtNomJ2.MaxLength = 50
        Me.TxtNomJ2.Name = "TxtNomJ2"
        Me.TxtNomJ2.Size = New System.Drawing.Size(154, 22)
        Me.TxtNomJ2.TabIndex = 9
        Me.TxtNomJ2.Text = "Joueur 1"
        '
        'TxtNomJ3
        '
        Me.TxtNomJ3.Location = New System.Drawing.Point(560, 444)
        Me.TxtNomJ3.MaxLength = 50
        Me.TxtNomJ3.Name = "TxtNomJ3"
        Me.TxtNomJ3.Size = New System.Drawing.Size(154, 22)
        Me.TxtNomJ3.TabIndex = 10
        Me.TxtNomJ3.Text = "Joueur 1"
        '
        'TxtNomJ4
        '
        Me.TxtNomJ4.Location = New System.Drawing.Point(813, 444)
        Me.TxtNomJ4.MaxLength = 50
        Me.TxtNomJ4.Name = "TxtNomJ4"
        Me.TxtNomJ4.Size = New System.Drawing.Size(154, 22)
        Me.TxtNomJ4.TabIndex = 11
        Me.TxtNomJ4.Text = "Joueur 1"
        '
        'PctImaJ1
        '
        Me.PctImaJ1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctImaJ1.Location = New System.Drawing.Point(87, 222)
        Me.PctImaJ1.Margin = New System.Windows.Forms.Padding(0)
        Me.PctImaJ1.Name = "PctImaJ1"
        Me.PctImaJ1.Size = New System.Drawing.Size(120, 130)
        Me.PctImaJ1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PctImaJ1.TabIndex = 12
        Me.PctImaJ1.TabStop = False
        '
        'PctImaJ2
        '
        Me.PctImaJ2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctImaJ2.Location = New System.Drawing.Point(339, 222)
        Me.PctImaJ2.Margin = New System.Windows.Forms.Padding(0)
        Me.PctImaJ2.Name = "PctImaJ2"
        Me.PctImaJ2.Size = New System.Drawing.Size(120, 130)
        Me.PctImaJ2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PctImaJ2.TabIndex = 13
        Me.PctImaJ2.TabStop = False
        '
        'PctImaJ3
        '
        Me.PctImaJ3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctImaJ3.Location = New System.Drawing.Point(585, 222)
        Me.PctImaJ3.Margin = New System.Windows.Forms.Padding(0)
        Me.PctImaJ3.Name = "PctImaJ3"
        Me.PctImaJ3.Size = New System.Drawing.Size(120, 130)
        Me.PctImaJ3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PctImaJ3.TabIndex = 14
        Me.PctImaJ3.TabStop = False
        '
        'PctImaJ4
        '
        Me.PctImaJ4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctImaJ4.Location = New System.Drawing.Point(829, 222)
        Me.PctImaJ4.Margin = New System.Windows.Forms.Padding(0)
        Me.PctImaJ4.Name = "PctImaJ4"
        Me.PctImaJ4.Size = New System.Drawing.Size(120, 130)
        Me.PctImaJ4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PctImaJ4.TabIndex = 15
        Me.PctImaJ4.TabStop = False
        '
        'PctFlagJ1
        '
        Me.PctFlagJ1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctFlagJ1.Location = New System.Drawing.Point(98, 95)
        Me.PctFlagJ1.Margin = New System.Windows.Forms.Padding(0)
        Me.PctFlagJ1.Name = "PctFlagJ1"
        Me.PctFlagJ1.Size = New System.Drawing.Size(93, 48)
        Me.PctFlagJ1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PctFlagJ1.TabIndex = 16
        Me.PctFlagJ1.TabStop = False
        '
        'PctFlagJ2
        '
        Me.PctFlagJ2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctFlagJ2.Location = New System.Drawing.Point(350, 95)
        Me.PctFlagJ2.Margin = New System.Windows.Forms.Padding(0)
        Me.PctFlagJ2.Name = "PctFlagJ2"
        Me.PctFlagJ2.Size = New System.Drawing.Size(93, 48)
        Me.PctFlagJ2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PctFlagJ2.TabIndex = 17
        Me.PctFlagJ2.TabStop = False
        '
        'PctFlagJ3
        '
        Me.PctFlagJ3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctFlagJ3.Location = New System.Drawing.Point(594, 95)
        Me.PctFlagJ3.Margin = New System.Windows.Forms.Padding(0)
        Me.PctFlagJ3.Name = "PctFlagJ3"
        Me.PctFlagJ3.Size = New System.Drawing.Size(93, 48)
        Me.PctFlagJ3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PctFlagJ3.TabIndex = 18
        Me.PctFlagJ3.TabStop = False
        '
        'PctFlagJ4
        '
        Me.PctFlagJ4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PctFlagJ4.Location = New System.Drawing.Point(841, 95)
        Me.PctFlagJ4.Margin = New System.Windows.Forms.Padding(0)
        Me.PctFlagJ4.Name = "PctFlagJ4"
        Me.PctFlagJ4.Size = New System.Drawing.Size(93, 48)
        Me.PctFlagJ4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PctFlagJ4.TabIndex = 19
        Me.PctFlagJ4.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'CboClubPays1
        '
        Me.CboClubPays1.FormattingEnabled = True
        Me.CboClubPays1.Location = New System.Drawing.Point(88, 51)
        Me.CboClubPays1.Name = "CboClubPays1"
        Me.CboClubPays1.Size = New System.Drawing.Size(118, 24)
        Me.CboClubPays1.TabIndex = 22
        '
        'CboClubPays2
        '
        Me.CboClubPays2.FormattingEnabled = True
        Me.CboClubPays2.Location = New System.Drawing.Point(339, 51)
        Me.CboClubPays2.Name = "CboClubPays2"
        Me.CboClubPays2.Size = New System.Drawing.Size(118, 24)
        Me.CboClubPays2.TabIndex = 23
        '
        'CboClubPays3
        '
        Me.CboClubPays3.FormattingEnabled = True
        Me.CboClubPays3.Location = New System.Drawing.Point(585, 51)
        Me.CboClubPays3.Name = "CboClubPays3"
        Me.CboClubPays3.Size = New System.Drawing.Size(118, 24)
        Me.CboClubPays3.TabIndex = 24
        '
        'CboClubPays4
        '
        Me.CboClubPays4.FormattingEnabled = True
        Me.CboClubPays4.Location = New System.Drawing.Point(829, 51)
        Me.CboClubPays4.Name = "CboClubPays4"
        Me.CboClubPays4.Size = New System.Drawing.Size(118, 24)
        Me.CboClubPays4.TabIndex = 25
        '
        'LblDureeMiTan
        '
        Me.LblDureeMiTan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDureeMiTan.Location = New System.Drawing.Point(1038, 114)
        Me.LblDureeMiTan.Margin = New System.Windows.Forms.Padding(0)
        Me.LblDureeMiTan.Name = "LblDureeMiTan"
        Me.LblDureeMiTan.Size = New System.Drawing.Size(135, 23)
        Me.LblDureeMiTan.TabIndex = 26
        Me.LblDureeMiTan.Text = "Label1"
        Me.LblDureeMiTan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CboDurMiTan
        '
        Me.CboDurMiTan.FormattingEnabled = True
        Me.CboDurMiTan.Location = New System.Drawing.Point(1206, 119)
        Me.CboDurMiTan.Margin = New System.Windows.Forms.Padding(0)
        Me.CboDurMiTan.Name = "CboDurMiTan"
        Me.CboDurMiTan.Size = New System.Drawing.Size(67, 24)
        Me.CboDurMiTan.TabIndex = 27
        '
        'LblNbTimOut
        '
        Me.LblNbTimOut.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNbTimOut.Location = New System.Drawing.Point(1042, 175)
        Me.LblNbTimOut.Margin = New System.Windows.Forms.Padding(0)
        Me.LblNbTimOut.Name = "LblNbTimOut"
        Me.LblNbTimOut.Size = New System.Drawing.Size(133, 31)
        Me.LblNbTimOut.TabIndex = 28
        Me.LblNbTimOut.Text = "Label1"
        Me.LblNbTimOut.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CboNTimeOut
        '
        Me.CboNTimeOut.FormattingEnabled = True
        Me.CboNTimeOut.Location = New System.Drawing.Point(1216, 173)
        Me.CboNTimeOut.Name = "CboNTimeOut"
        Me.CboNTimeOut.Size = New System.Drawing.Size(71, 24)
        Me.CboNTimeOut.TabIndex = 29
        '
        'LblDurTO
        '
        Me.LblDurTO.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblDurTO.Location = New System.Drawing.Point(1046, 257)
        Me.LblDurTO.Margin = New System.Windows.Forms.Padding(0)
        Me.LblDurTO.Name = "LblDurTO"
        Me.LblDurTO.Size = New System.Drawing.Size(115, 34)
        Me.LblDurTO.TabIndex = 30
        Me.LblDurTO.Text = "Label1"
        Me.LblDurTO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CboDurTO
        '
        Me.CboDurTO.FormattingEnabled = True
        Me.CboDurTO.Location = New System.Drawing.Point(1179, 252)
        Me.CboDurTO.Margin = New System.Windows.Forms.Padding(0)
        Me.CboDurTO.Name = "CboDurTO"
        Me.CboDurTO.Size = New System.Drawing.Size(50, 24)
        Me.CboDurTO.TabIndex = 31
        '
        'CboLblMiTan
        '
        Me.CboLblMiTan.FormattingEnabled = True
        Me.CboLblMiTan.Location = New System.Drawing.Point(1034, 44)
        Me.CboLblMiTan.Name = "CboLblMiTan"
        Me.CboLblMiTan.Size = New System.Drawing.Size(194, 24)
        Me.CboLblMiTan.TabIndex = 32
        '
        'LblNbPoint
        '
        Me.LblNbPoint.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNbPoint.Location = New System.Drawing.Point(1044, 338)
        Me.LblNbPoint.Margin = New System.Windows.Forms.Padding(0)
        Me.LblNbPoint.Name = "LblNbPoint"
        Me.LblNbPoint.Size = New System.Drawing.Size(135, 30)
        Me.LblNbPoint.TabIndex = 33
        Me.LblNbPoint.Text = "Label1"
        Me.LblNbPoint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CboNbPoint
        '
        Me.CboNbPoint.FormattingEnabled = True
        Me.CboNbPoint.Location = New System.Drawing.Point(1171, 401)
        Me.CboNbPoint.Name = "CboNbPoint"
        Me.CboNbPoint.Size = New System.Drawing.Size(57, 24)
        Me.CboNbPoint.TabIndex = 34
        '
        'ImgTirage
        '
        Me.ImgTirage.Location = New System.Drawing.Point(1090, 444)
        Me.ImgTirage.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgTirage.Name = "ImgTirage"
        Me.ImgTirage.Size = New System.Drawing.Size(83, 37)
        Me.ImgTirage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.ImgTirage.TabIndex = 35
        Me.ImgTirage.TabStop = False
        '
        'LblOrdre1
        '
        Me.LblOrdre1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblOrdre1.Location = New System.Drawing.Point(1022, 508)
        Me.LblOrdre1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblOrdre1.Name = "LblOrdre1"
        Me.LblOrdre1.Size = New System.Drawing.Size(24, 27)
        Me.LblOrdre1.TabIndex = 36
        '
        'LblOrdre2
        '
        Me.LblOrdre2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblOrdre2.Location = New System.Drawing.Point(1075, 508)
        Me.LblOrdre2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblOrdre2.Name = "LblOrdre2"
        Me.LblOrdre2.Size = New System.Drawing.Size(24, 27)
        Me.LblOrdre2.TabIndex = 37
        '
        'LblOrdre3
        '
        Me.LblOrdre3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblOrdre3.Location = New System.Drawing.Point(1124, 508)
        Me.LblOrdre3.Margin = New System.Windows.Forms.Padding(0)
        Me.LblOrdre3.Name = "LblOrdre3"
        Me.LblOrdre3.Size = New System.Drawing.Size(24, 27)
        Me.LblOrdre3.TabIndex = 38
        '
        'LblOrdre4
        '
        Me.LblOrdre4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblOrdre4.Location = New System.Drawing.Point(1171, 508)
        Me.LblOrdre4.Margin = New System.Windows.Forms.Padding(0)
        Me.LblOrdre4.Name = "LblOrdre4"
        Me.LblOrdre4.Size = New System.Drawing.Size(24, 27)
        Me.LblOrdre4.TabIndex = 39
        '
        'ImgValider
        '
        Me.ImgValider.Location = New System.Drawing.Point(893, 508)
        Me.ImgValider.Margin = New System.Windows.Forms.Padding(0)
        Me.ImgValider.Name = "ImgValider"
        Me.ImgValider.Size = New System.Drawing.Size(56, 44)
        Me.ImgValider.TabIndex = 40
        Me.ImgValider.TabStop = False
        '
        'ImgNoClavier
        '
        Me.ImgNoClavier.Location = New System.Drawing.Point(101, 17)
        Me.ImgNoClavier.Name = "ImgNoClavier"
        Me.ImgNoClavier.Size = New System.Drawing.Size(74, 27)
        Me.ImgNoClavier.TabIndex = 41
        Me.ImgNoClavier.TabStop = False
        '
        'ImgQuit
        '
        Me.ImgQuit.Location = New System.Drawing.Point(101, 503)
        Me.ImgQuit.Name = "ImgQuit"
        Me.ImgQuit.Size = New System.Drawing.Size(137, 31)
        Me.ImgQuit.TabIndex = 42
        Me.ImgQuit.TabStop = False
        '
        'ImgInit
        '
        Me.ImgInit.Location = New System.Drawing.Point(336, 513)
        Me.ImgInit.Name = "ImgInit"
        Me.ImgInit.Size = New System.Drawing.Size(122, 39)
        Me.ImgInit.TabIndex = 43
        Me.ImgInit.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1312, 574)
        Me.ControlBox = False
        Me.Controls.Add(Me.ImgInit)
        Me.Controls.Add(Me.ImgQuit)
        Me.Controls.Add(Me.ImgNoClavier)
        Me.Controls.Add(Me.ImgValider)
        Me.Controls.Add(Me.LblOrdre4)
        Me.Controls.Add(Me.LblOrdre3)
        Me.Controls.Add(Me.LblOrdre2)
        Me.Controls.Add(Me.LblOrdre1)
        Me.Controls.Add(Me.ImgTirage)
        Me.Controls.Add(Me.CboNbPoint)
        Me.Controls.Add(Me.LblNbPoint)
        Me.Controls.Add(Me.CboLblMiTan)
        Me.Controls.Add(Me.CboDurTO)
        Me.Controls.Add(Me.LblDurTO)
        Me.Controls.Add(Me.CboNTimeOut)
        Me.Controls.Add(Me.LblNbTimOut)
        Me.Controls.Add(Me.CboDurMiTan)
        Me.Controls.Add(Me.LblDureeMiTan)
        Me.Controls.Add(Me.CboClubPays4)
        Me.Controls.Add(Me.CboClubPays3)
        Me.Controls.Add(Me.CboClubPays2)
        Me.Controls.Add(Me.CboClubPays1)
        Me.Controls.Add(Me.PctFlagJ4)
        Me.Controls.Add(Me.PctFlagJ3)
        Me.Controls.Add(Me.PctFlagJ2)
        Me.Controls.Add(Me.PctFlagJ1)
        Me.Controls.Add(Me.PctImaJ4)
        Me.Controls.Add(Me.PctImaJ3)
        Me.Controls.Add(Me.PctImaJ2)
        Me.Controls.Add(Me.PctImaJ1)
        Me.Controls.Add(Me.TxtNomJ4)
        Me.Controls.Add(Me.TxtNomJ3)
        Me.Controls.Add(Me.TxtNomJ2)
        Me.Controls.Add(Me.TxtNomJ1)
        Me.Controls.Add(Me.CboPaysJ4)
        Me.Controls.Add(Me.CboPaysJ3)
        Me.Controls.Add(Me.CboPaysJ2)
        Me.Controls.Add(Me.CboPaysJ1)
        Me.Controls.Add(Me.CboimaJ4)
        Me.Controls.Add(Me.CboimaJ3)
        Me.Controls.Add(Me.CboimaJ2)
        Me.Controls.Add(Me.CboimaJ1)
        Me.Name = "Form1"
        Me.ShowIcon = False
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PctImaJ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PctImaJ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PctImaJ3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PctImaJ4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PctFlagJ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PctFlagJ2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PctFlagJ3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PctFlagJ4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgTirage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgValider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgNoClavier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgQuit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImgInit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CboimaJ1 As System.Windows.Forms.ComboBox
    Friend WithEvents CboimaJ2 As System.Windows.Forms.ComboBox
    Friend WithEvents CboimaJ3 As System.Windows.Forms.ComboBox
    Friend WithEvents CboimaJ4 As System.Windows.Forms.ComboBox
    Friend WithEvents CboPaysJ1 As System.Windows.Forms.ComboBox
    Friend WithEvents CboPaysJ2 As System.Windows.Forms.ComboBox
    Friend WithEvents CboPaysJ3 As System.Windows.Forms.ComboBox
    Friend WithEvents CboPaysJ4 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtNomJ1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNomJ2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNomJ3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNomJ4 As System.Windows.Forms.TextBox
    Friend WithEvents PctImaJ1 As System.Windows.Forms.PictureBox
    Friend WithEvents PctImaJ2 As System.Windows.Forms.PictureBox
    Friend WithEvents PctImaJ3 As System.Windows.Forms.PictureBox
    Friend WithEvents PctImaJ4 As System.Windows.Forms.PictureBox
    Friend WithEvents PctFlagJ1 As System.Windows.Forms.PictureBox
    Friend WithEvents PctFlagJ2 As System.Windows.Forms.PictureBox
    Friend WithEvents PctFlagJ3 As System.Windows.Forms.PictureBox
    Friend WithEvents PctFlagJ4 As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents CboClubPays4 As System.Windows.Forms.ComboBox
    Friend WithEvents CboClubPays3 As System.Windows.Forms.ComboBox
    Friend WithEvents CboClubPays2 As System.Windows.Forms.ComboBox
    Friend WithEvents CboClubPays1 As System.Windows.Forms.ComboBox
    Friend WithEvents LblDureeMiTan As System.Windows.Forms.Label
    Friend WithEvents CboDurMiTan As System.Windows.Forms.ComboBox
    Friend WithEvents LblNbTimOut As System.Windows.Forms.Label
    Friend WithEvents CboNTimeOut As System.Windows.Forms.ComboBox
    Friend WithEvents LblDurTO As System.Windows.Forms.Label
    Friend WithEvents CboDurTO As System.Windows.Forms.ComboBox
    Friend WithEvents CboLblMiTan As System.Windows.Forms.ComboBox
    Friend WithEvents CboNbPoint As System.Windows.Forms.ComboBox
    Friend WithEvents LblNbPoint As System.Windows.Forms.Label
    Friend WithEvents ImgTirage As System.Windows.Forms.PictureBox
    Friend WithEvents LblOrdre2 As System.Windows.Forms.Label
    Friend WithEvents LblOrdre1 As System.Windows.Forms.Label
    Friend WithEvents LblOrdre4 As System.Windows.Forms.Label
    Friend WithEvents LblOrdre3 As System.Windows.Forms.Label
    Friend WithEvents ImgValider As System.Windows.Forms.PictureBox
    Friend WithEvents ImgNoClavier As System.Windows.Forms.PictureBox
    Friend WithEvents ImgInit As System.Windows.Forms.PictureBox
    Friend WithEvents ImgQuit As System.Windows.Forms.PictureBox

End Class
