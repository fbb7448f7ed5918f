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
        Me.LblJ1 = New System.Windows.Forms.Label()
        Me.LblJ2 = New System.Windows.Forms.Label()
        Me.LblJ3 = New System.Windows.Forms.Label()
        Me.LblJ4 = New System.Windows.Forms.Label()
        Me.LblP1 = New System.Windows.Forms.Label()
        Me.LblP2 = New System.Windows.Forms.Label()
        Me.LblP3 = New System.Windows.Forms.Label()
        Me.LblP4 = New System.Windows.Forms.Label()
        Me.LblP5 = New System.Windows.Forms.Label()
        Me.LblP6 = New System.Windows.Forms.Label()
        Me.LblP7 = New System.Windows.Forms.Label()
        Me.LblP8 = New System.Windows.Forms.Label()
        Me.LblP9 = New System.Windows.Forms.Label()
        Me.LblExit = New System.Windows.Forms.Label()
        Me.LblRaz = New System.Windows.Forms.Label()
        Me.LblNomJ1 = New System.Windows.Forms.Label()
        Me.LblNomJ2 = New System.Windows.Forms.Label()
        Me.LblNomJ3 = New System.Windows.Forms.Label()
        Me.LblNomJ4 = New System.Windows.Forms.Label()
        Me.TxtBoxNom = New System.Windows.Forms.TextBox()
        Me.NbrPoint1 = New System.Windows.Forms.NumericUpDown()
        Me.NbrPoint2 = New System.Windows.Forms.NumericUpDown()
        Me.NbrPoint3 = New System.Windows.Forms.NumericUpDown()
        Me.NbrPoint4 = New System.Windows.Forms.NumericUpDown()
        Me.PnlClavier = New System.Windows.Forms.Panel()
        Me.LblSel1 = New System.Windows.Forms.Label()
        Me.LblSel2 = New System.Windows.Forms.Label()
        Me.ImaClavier = New System.Windows.Forms.PictureBox()
        Me.TxtBoxKit = New System.Windows.Forms.TextBox()
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.CptManche1 = New System.Windows.Forms.NumericUpDown()
        Me.CptManche2 = New System.Windows.Forms.NumericUpDown()
        Me.CptManche3 = New System.Windows.Forms.NumericUpDown()
        Me.CptManche4 = New System.Windows.Forms.NumericUpDown()
        Me.CptJoker1 = New System.Windows.Forms.NumericUpDown()
        Me.CptJoker2 = New System.Windows.Forms.NumericUpDown()
        Me.CptJoker3 = New System.Windows.Forms.NumericUpDown()
        Me.CptJoker4 = New System.Windows.Forms.NumericUpDown()
        Me.PictJok1 = New System.Windows.Forms.PictureBox()
        Me.PictJok2 = New System.Windows.Forms.PictureBox()
        Me.PictJok3 = New System.Windows.Forms.PictureBox()
        Me.PictJok4 = New System.Windows.Forms.PictureBox()
        Me.PictSet1 = New System.Windows.Forms.PictureBox()
        Me.PictSet2 = New System.Windows.Forms.PictureBox()
        Me.PictSet3 = New System.Windows.Forms.PictureBox()
        Me.PictSet4 = New System.Windows.Forms.PictureBox()
        CType(Me.NbrPoint1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NbrPoint2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NbrPoint3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NbrPoint4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImaClavier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CptManche1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CptManche2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CptManche3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CptManche4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CptJoker1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CptJoker2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CptJoker3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CptJoker4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictJok1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictJok2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictJok3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictJok4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictSet3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictSet4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblJ1
        '
        Me.LblJ1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblJ1.Location = New System.Drawing.Point(29, 125)
        Me.LblJ1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblJ1.Name = "LblJ1"
        Me.LblJ1.Size = New System.Drawing.Size(98, 26)
        Me.LblJ1.TabIndex = 0
        Me.LblJ1.Text = "Joueur 1"
        Me.LblJ1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblJ2
        '
        Me.LblJ2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblJ2.Location = New System.Drawing.Point(30, 176)
        Me.LblJ2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblJ2.Name = "LblJ2"
        Me.LblJ2.Size = New System.Drawing.Size(90, 30)
        Me.LblJ2.TabIndex = 1
        Me.LblJ2.Text = "Joueur 2"
        Me.LblJ2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblJ3
        '
        Me.LblJ3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblJ3.Location = New System.Drawing.Point(39, 226)
        Me.LblJ3.Margin = New System.Windows.Forms.Padding(0)
        Me.LblJ3.Name = "LblJ3"
        Me.LblJ3.Size = New System.Drawing.Size(81, 20)
        Me.LblJ3.TabIndex = 2
        Me.LblJ3.Text = "Joueur 3"
        Me.LblJ3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblJ4
        '
        Me.LblJ4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblJ4.Location = New System.Drawing.Point(33, 258)
        Me.LblJ4.Margin = New System.Windows.Forms.Padding(0)
        Me.LblJ4.Name = "LblJ4"
        Me.LblJ4.Size = New System.Drawing.Size(88, 32)
        Me.LblJ4.TabIndex = 3
        Me.LblJ4.Text = "Joueur 4"
        Me.LblJ4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP1
        '
        Me.LblP1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblP1.Location = New System.Drawing.Point(122, 83)
        Me.LblP1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblP1.Name = "LblP1"
        Me.LblP1.Size = New System.Drawing.Size(55, 29)
        Me.LblP1.TabIndex = 4
        Me.LblP1.Text = "Lib"
        Me.LblP1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP2
        '
        Me.LblP2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblP2.Location = New System.Drawing.Point(194, 85)
        Me.LblP2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblP2.Name = "LblP2"
        Me.LblP2.Size = New System.Drawing.Size(50, 24)
        Me.LblP2.TabIndex = 5
        Me.LblP2.Text = "dir"
        Me.LblP2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP3
        '
        Me.LblP3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblP3.Location = New System.Drawing.Point(255, 83)
        Me.LblP3.Margin = New System.Windows.Forms.Padding(0)
        Me.LblP3.Name = "LblP3"
        Me.LblP3.Size = New System.Drawing.Size(56, 26)
        Me.LblP3.TabIndex = 6
        Me.LblP3.Text = "Rou"
        Me.LblP3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP4
        '
        Me.LblP4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblP4.Location = New System.Drawing.Point(331, 82)
        Me.LblP4.Margin = New System.Windows.Forms.Padding(0)
        Me.LblP4.Name = "LblP4"
        Me.LblP4.Size = New System.Drawing.Size(46, 27)
        Me.LblP4.TabIndex = 7
        Me.LblP4.Text = "1Ban"
        Me.LblP4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP5
        '
        Me.LblP5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblP5.Location = New System.Drawing.Point(397, 76)
        Me.LblP5.Margin = New System.Windows.Forms.Padding(0)
        Me.LblP5.Name = "LblP5"
        Me.LblP5.Size = New System.Drawing.Size(48, 33)
        Me.LblP5.TabIndex = 8
        Me.LblP5.Text = "2Ban"
        Me.LblP5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP6
        '
        Me.LblP6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblP6.Location = New System.Drawing.Point(463, 80)
        Me.LblP6.Margin = New System.Windows.Forms.Padding(0)
        Me.LblP6.Name = "LblP6"
        Me.LblP6.Size = New System.Drawing.Size(66, 29)
        Me.LblP6.TabIndex = 9
        Me.LblP6.Text = "3Ban"
        Me.LblP6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP7
        '
        Me.LblP7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblP7.Location = New System.Drawing.Point(540, 80)
        Me.LblP7.Margin = New System.Windows.Forms.Padding(0)
        Me.LblP7.Name = "LblP7"
        Me.LblP7.Size = New System.Drawing.Size(58, 29)
        Me.LblP7.TabIndex = 10
        Me.LblP7.Text = "Gau"
        Me.LblP7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP8
        '
        Me.LblP8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblP8.Location = New System.Drawing.Point(614, 83)
        Me.LblP8.Margin = New System.Windows.Forms.Padding(0)
        Me.LblP8.Name = "LblP8"
        Me.LblP8.Size = New System.Drawing.Size(59, 26)
        Me.LblP8.TabIndex = 11
        Me.LblP8.Text = "Avan"
        Me.LblP8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblP9
        '
        Me.LblP9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblP9.Location = New System.Drawing.Point(690, 80)
        Me.LblP9.Margin = New System.Windows.Forms.Padding(0)
        Me.LblP9.Name = "LblP9"
        Me.LblP9.Size = New System.Drawing.Size(51, 27)
        Me.LblP9.TabIndex = 12
        Me.LblP9.Text = "Cas"
        Me.LblP9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblExit
        '
        Me.LblExit.Location = New System.Drawing.Point(18, 324)
        Me.LblExit.Margin = New System.Windows.Forms.Padding(0)
        Me.LblExit.Name = "LblExit"
        Me.LblExit.Size = New System.Drawing.Size(55, 16)
        Me.LblExit.TabIndex = 49
        Me.LblExit.Text = "Quitter"
        Me.LblExit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblRaz
        '
        Me.LblRaz.Location = New System.Drawing.Point(705, 331)
        Me.LblRaz.Margin = New System.Windows.Forms.Padding(0)
        Me.LblRaz.Name = "LblRaz"
        Me.LblRaz.Size = New System.Drawing.Size(43, 16)
        Me.LblRaz.TabIndex = 50
        Me.LblRaz.Text = "R.A.Z"
        Me.LblRaz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNomJ1
        '
        Me.LblNomJ1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNomJ1.ForeColor = System.Drawing.SystemColors.MenuText
        Me.LblNomJ1.Location = New System.Drawing.Point(170, 9)
        Me.LblNomJ1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblNomJ1.Name = "LblNomJ1"
        Me.LblNomJ1.Size = New System.Drawing.Size(93, 16)
        Me.LblNomJ1.TabIndex = 51
        Me.LblNomJ1.Text = "Joueur1"
        Me.LblNomJ1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNomJ2
        '
        Me.LblNomJ2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNomJ2.Location = New System.Drawing.Point(272, 7)
        Me.LblNomJ2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblNomJ2.Name = "LblNomJ2"
        Me.LblNomJ2.Size = New System.Drawing.Size(44, 16)
        Me.LblNomJ2.TabIndex = 52
        Me.LblNomJ2.Text = "Joueur2"
        Me.LblNomJ2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNomJ3
        '
        Me.LblNomJ3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNomJ3.Location = New System.Drawing.Point(435, 9)
        Me.LblNomJ3.Margin = New System.Windows.Forms.Padding(0)
        Me.LblNomJ3.Name = "LblNomJ3"
        Me.LblNomJ3.Size = New System.Drawing.Size(39, 15)
        Me.LblNomJ3.TabIndex = 53
        Me.LblNomJ3.Text = "Joueur3"
        Me.LblNomJ3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblNomJ4
        '
        Me.LblNomJ4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LblNomJ4.Location = New System.Drawing.Point(627, 7)
        Me.LblNomJ4.Margin = New System.Windows.Forms.Padding(0)
        Me.LblNomJ4.Name = "LblNomJ4"
        Me.LblNomJ4.Size = New System.Drawing.Size(56, 16)
        Me.LblNomJ4.TabIndex = 54
        Me.LblNomJ4.Text = "Joueur4"
        Me.LblNomJ4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtBoxNom
        '
        Me.TxtBoxNom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBoxNom.Location = New System.Drawing.Point(12, 3)
        Me.TxtBoxNom.Margin = New System.Windows.Forms.Padding(0)
        Me.TxtBoxNom.Name = "TxtBoxNom"
        Me.TxtBoxNom.Size = New System.Drawing.Size(61, 22)
        Me.TxtBoxNom.TabIndex = 55
        Me.TxtBoxNom.Visible = False
        Me.TxtBoxNom.WordWrap = False
        '
        'NbrPoint1
        '
        Me.NbrPoint1.Location = New System.Drawing.Point(170, 38)
        Me.NbrPoint1.Margin = New System.Windows.Forms.Padding(0)
        Me.NbrPoint1.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NbrPoint1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NbrPoint1.Name = "NbrPoint1"
        Me.NbrPoint1.Size = New System.Drawing.Size(74, 22)
        Me.NbrPoint1.TabIndex = 56
        Me.NbrPoint1.TabStop = False
        Me.NbrPoint1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NbrPoint1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NbrPoint2
        '
        Me.NbrPoint2.Location = New System.Drawing.Point(270, 40)
        Me.NbrPoint2.Margin = New System.Windows.Forms.Padding(0)
        Me.NbrPoint2.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NbrPoint2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NbrPoint2.Name = "NbrPoint2"
        Me.NbrPoint2.Size = New System.Drawing.Size(62, 22)
        Me.NbrPoint2.TabIndex = 57
        Me.NbrPoint2.TabStop = False
        Me.NbrPoint2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NbrPoint2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NbrPoint3
        '
        Me.NbrPoint3.Location = New System.Drawing.Point(397, 38)
        Me.NbrPoint3.Margin = New System.Windows.Forms.Padding(0)
        Me.NbrPoint3.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NbrPoint3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NbrPoint3.Name = "NbrPoint3"
        Me.NbrPoint3.Size = New System.Drawing.Size(58, 22)
        Me.NbrPoint3.TabIndex = 58
        Me.NbrPoint3.TabStop = False
        Me.NbrPoint3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NbrPoint3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'NbrPoint4
        '
        Me.NbrPoint4.Location = New System.Drawing.Point(588, 40)
        Me.NbrPoint4.Margin = New System.Windows.Forms.Padding(0)
        Me.NbrPoint4.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NbrPoint4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NbrPoint4.Name = "NbrPoint4"
        Me.NbrPoint4.Size = New System.Drawing.Size(59, 22)
        Me.NbrPoint4.TabIndex = 59
        Me.NbrPoint4.TabStop = False
        Me.NbrPoint4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.NbrPoint4.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PnlClavier
        '
        Me.PnlClavier.Location = New System.Drawing.Point(317, 316)
        Me.PnlClavier.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PnlClavier.Name = "PnlClavier"
        Me.PnlClavier.Size = New System.Drawing.Size(76, 24)
        Me.PnlClavier.TabIndex = 60
        Me.PnlClavier.Visible = False
        '
        'LblSel1
        '
        Me.LblSel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSel1.Location = New System.Drawing.Point(9, 125)
        Me.LblSel1.Margin = New System.Windows.Forms.Padding(0)
        Me.LblSel1.Name = "LblSel1"
        Me.LblSel1.Size = New System.Drawing.Size(20, 25)
        Me.LblSel1.TabIndex = 62
        '
        'LblSel2
        '
        Me.LblSel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblSel2.Location = New System.Drawing.Point(771, 125)
        Me.LblSel2.Margin = New System.Windows.Forms.Padding(0)
        Me.LblSel2.Name = "LblSel2"
        Me.LblSel2.Size = New System.Drawing.Size(20, 25)
        Me.LblSel2.TabIndex = 63
        '
        'ImaClavier
        '
        Me.ImaClavier.Location = New System.Drawing.Point(9, 76)
        Me.ImaClavier.Margin = New System.Windows.Forms.Padding(0)
        Me.ImaClavier.Name = "ImaClavier"
        Me.ImaClavier.Size = New System.Drawing.Size(64, 31)
        Me.ImaClavier.TabIndex = 64
        Me.ImaClavier.TabStop = False
        '
        'TxtBoxKit
        '
        Me.TxtBoxKit.Location = New System.Drawing.Point(28, 38)
        Me.TxtBoxKit.Name = "TxtBoxKit"
        Me.TxtBoxKit.Size = New System.Drawing.Size(44, 22)
        Me.TxtBoxKit.TabIndex = 60
        Me.TxtBoxKit.Visible = False
        '
        'Timer5
        '
        Me.Timer5.Interval = 1000
        '
        'CptManche1
        '
        Me.CptManche1.Location = New System.Drawing.Point(170, 139)
        Me.CptManche1.Margin = New System.Windows.Forms.Padding(0)
        Me.CptManche1.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.CptManche1.Name = "CptManche1"
        Me.CptManche1.Size = New System.Drawing.Size(74, 22)
        Me.CptManche1.TabIndex = 65
        Me.CptManche1.TabStop = False
        Me.CptManche1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CptManche2
        '
        Me.CptManche2.Location = New System.Drawing.Point(170, 176)
        Me.CptManche2.Margin = New System.Windows.Forms.Padding(0)
        Me.CptManche2.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.CptManche2.Name = "CptManche2"
        Me.CptManche2.Size = New System.Drawing.Size(74, 22)
        Me.CptManche2.TabIndex = 66
        Me.CptManche2.TabStop = False
        Me.CptManche2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CptManche3
        '
        Me.CptManche3.Location = New System.Drawing.Point(170, 213)
        Me.CptManche3.Margin = New System.Windows.Forms.Padding(0)
        Me.CptManche3.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.CptManche3.Name = "CptManche3"
        Me.CptManche3.Size = New System.Drawing.Size(74, 22)
        Me.CptManche3.TabIndex = 67
        Me.CptManche3.TabStop = False
        Me.CptManche3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CptManche4
        '
        Me.CptManche4.Location = New System.Drawing.Point(170, 258)
        Me.CptManche4.Margin = New System.Windows.Forms.Padding(0)
        Me.CptManche4.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.CptManche4.Name = "CptManche4"
        Me.CptManche4.Size = New System.Drawing.Size(74, 22)
        Me.CptManche4.TabIndex = 68
        Me.CptManche4.TabStop = False
        Me.CptManche4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CptJoker1
        '
        Me.CptJoker1.Location = New System.Drawing.Point(303, 139)
        Me.CptJoker1.Margin = New System.Windows.Forms.Padding(0)
        Me.CptJoker1.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.CptJoker1.Name = "CptJoker1"
        Me.CptJoker1.Size = New System.Drawing.Size(74, 22)
        Me.CptJoker1.TabIndex = 69
        Me.CptJoker1.TabStop = False
        Me.CptJoker1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CptJoker2
        '
        Me.CptJoker2.Location = New System.Drawing.Point(303, 176)
        Me.CptJoker2.Margin = New System.Windows.Forms.Padding(0)
        Me.CptJoker2.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.CptJoker2.Name = "CptJoker2"
        Me.CptJoker2.Size = New System.Drawing.Size(74, 22)
        Me.CptJoker2.TabIndex = 70
        Me.CptJoker2.TabStop = False
        Me.CptJoker2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CptJoker3
        '
        Me.CptJoker3.Location = New System.Drawing.Point(303, 213)
        Me.CptJoker3.Margin = New System.Windows.Forms.Padding(0)
        Me.CptJoker3.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.CptJoker3.Name = "CptJoker3"
        Me.CptJoker3.Size = New System.Drawing.Size(74, 22)
        Me.CptJoker3.TabIndex = 71
        Me.CptJoker3.TabStop = False
        Me.CptJoker3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CptJoker4
        '
        Me.CptJoker4.Location = New System.Drawing.Point(303, 246)
        Me.CptJoker4.Margin = New System.Windows.Forms.Padding(0)
        Me.CptJoker4.Maximum = New Decimal(New Integer() {9, 0, 0, 0})
        Me.CptJoker4.Name = "CptJoker4"
        Me.CptJoker4.Size = New System.Drawing.Size(74, 22)
        Me.CptJoker4.TabIndex = 72
        Me.CptJoker4.TabStop = False
        Me.CptJoker4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PictJok1
        '
        Me.PictJok1.Location = New System.Drawing.Point(257, 139)
        Me.PictJok1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictJok1.Name = "PictJok1"
        Me.PictJok1.Size = New System.Drawing.Size(24, 21)
        Me.PictJok1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictJok1.TabIndex = 73
        Me.PictJok1.TabStop = False
        '
        'PictJok2
        '
        Me.PictJok2.Location = New System.Drawing.Point(257, 177)
        Me.PictJok2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictJok2.Name = "PictJok2"
        Me.PictJok2.Size = New System.Drawing.Size(24, 21)
        Me.PictJok2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictJok2.TabIndex = 74
        Me.PictJok2.TabStop = False
        '
        'PictJok3
        '
        Me.PictJok3.Location = New System.Drawing.Point(257, 214)
        Me.PictJok3.Margin = New System.Windows.Forms.Padding(0)
        Me.PictJok3.Name = "PictJok3"
        Me.PictJok3.Size = New System.Drawing.Size(24, 21)
        Me.PictJok3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictJok3.TabIndex = 75
        Me.PictJok3.TabStop = False
        '
        'PictJok4
        '
        Me.PictJok4.Location = New System.Drawing.Point(257, 258)
        Me.PictJok4.Margin = New System.Windows.Forms.Padding(0)
        Me.PictJok4.Name = "PictJok4"
        Me.PictJok4.Size = New System.Drawing.Size(24, 21)
        Me.PictJok4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictJok4.TabIndex = 76
        Me.PictJok4.TabStop = False
        '
        'PictSet1
        '
        Me.PictSet1.Location = New System.Drawing.Point(396, 143)
        Me.PictSet1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictSet1.Name = "PictSet1"
        Me.PictSet1.Size = New System.Drawing.Size(20, 17)
        Me.PictSet1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictSet1.TabIndex = 77
        Me.PictSet1.TabStop = False
        '
        'PictSet2
        '
        Me.PictSet2.Location = New System.Drawing.Point(390, 172)
        Me.PictSet2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictSet2.Name = "PictSet2"
        Me.PictSet2.Size = New System.Drawing.Size(20, 17)
        Me.PictSet2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictSet2.TabIndex = 78
        Me.PictSet2.TabStop = False
        '
        'PictSet3
        '
        Me.PictSet3.Location = New System.Drawing.Point(396, 218)
        Me.PictSet3.Margin = New System.Windows.Forms.Padding(0)
        Me.PictSet3.Name = "PictSet3"
        Me.PictSet3.Size = New System.Drawing.Size(20, 17)
        Me.PictSet3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictSet3.TabIndex = 79
        Me.PictSet3.TabStop = False
        '
        'PictSet4
        '
        Me.PictSet4.Location = New System.Drawing.Point(397, 258)
        Me.PictSet4.Margin = New System.Windows.Forms.Padding(0)
        Me.PictSet4.Name = "PictSet4"
        Me.PictSet4.Size = New System.Drawing.Size(20, 17)
        Me.PictSet4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictSet4.TabIndex = 80
        Me.PictSet4.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 360)
        Me.ControlBox = False
        Me.Controls.Add(Me.PictSet4)
        Me.Controls.Add(Me.PictSet3)
        Me.Controls.Add(Me.PictSet2)
        Me.Controls.Add(Me.PictSet1)
        Me.Controls.Add(Me.PictJok4)
        Me.Controls.Add(Me.PictJok3)
        Me.Controls.Add(Me.PictJok2)
        Me.Controls.Add(Me.PictJok1)
        Me.Controls.Add(Me.CptJoker4)
        Me.Controls.Add(Me.CptJoker3)
        Me.Controls.Add(Me.CptJoker2)
        Me.Controls.Add(Me.CptJoker1)
        Me.Controls.Add(Me.CptManche4)
        Me.Controls.Add(Me.CptManche3)
        Me.Controls.Add(Me.CptManche2)
        Me.Controls.Add(Me.CptManche1)
        Me.Controls.Add(Me.TxtBoxKit)
        Me.Controls.Add(Me.ImaClavier)
        Me.Controls.Add(Me.LblSel2)
        Me.Controls.Add(Me.LblSel1)
        Me.Controls.Add(Me.PnlClavier)
        Me.Controls.Add(Me.NbrPoint4)
        Me.Controls.Add(Me.NbrPoint3)
        Me.Controls.Add(Me.NbrPoint2)
        Me.Controls.Add(Me.NbrPoint1)
        Me.Controls.Add(Me.TxtBoxNom)
        Me.Controls.Add(Me.LblNomJ4)
        Me.Controls.Add(Me.LblNomJ3)
        Me.Controls.Add(Me.LblNomJ2)
        Me.Controls.Add(Me.LblNomJ1)
        Me.Controls.Add(Me.LblRaz)
        Me.Controls.Add(Me.LblExit)
        Me.Controls.Add(Me.LblP9)
        Me.Controls.Add(Me.LblP8)
        Me.Controls.Add(Me.LblP7)
        Me.Controls.Add(Me.LblP6)
        Me.Controls.Add(Me.LblP5)
        Me.Controls.Add(Me.LblP4)
        Me.Controls.Add(Me.LblP3)
        Me.Controls.Add(Me.LblP2)
        Me.Controls.Add(Me.LblP1)
        Me.Controls.Add(Me.LblJ4)
        Me.Controls.Add(Me.LblJ3)
        Me.Controls.Add(Me.LblJ2)
        Me.Controls.Add(Me.LblJ1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "CASIN"
        CType(Me.NbrPoint1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NbrPoint2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NbrPoint3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NbrPoint4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImaClavier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CptManche1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CptManche2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CptManche3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CptManche4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CptJoker1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CptJoker2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CptJoker3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CptJoker4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictJok1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictJok2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictJok3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictJok4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictSet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictSet3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictSet4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblJ1 As System.Windows.Forms.Label
    Friend WithEvents LblJ2 As System.Windows.Forms.Label
    Friend WithEvents LblJ3 As System.Windows.Forms.Label
    Friend WithEvents LblJ4 As System.Windows.Forms.Label
    Friend WithEvents LblP1 As System.Windows.Forms.Label
    Friend WithEvents LblP2 As System.Windows.Forms.Label
    Friend WithEvents LblP3 As System.Windows.Forms.Label
    Friend WithEvents LblP4 As System.Windows.Forms.Label
    Friend WithEvents LblP5 As System.Windows.Forms.Label
    Friend WithEvents LblP6 As System.Windows.Forms.Label
    Friend WithEvents LblP7 As System.Windows.Forms.Label
    Friend WithEvents LblP8 As System.Windows.Forms.Label
    Friend WithEvents LblP9 As System.Windows.Forms.Label
    Friend WithEvents LblExit As System.Windows.Forms.Label
    Friend WithEvents LblRaz As System.Windows.Forms.Label
    Friend WithEvents LblNomJ1 As System.Windows.Forms.Label
    Friend WithEvents LblNomJ2 As System.Windows.Forms.Label
    Friend WithEvents LblNomJ3 As System.Windows.Forms.Label
    Friend WithEvents LblNomJ4 As System.Windows.Forms.Label
    Friend WithEvents TxtBoxNom As System.Windows.Forms.TextBox
    Friend WithEvents NbrPoint1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NbrPoint2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NbrPoint3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NbrPoint4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PnlClavier As System.Windows.Forms.Panel
    Friend WithEvents LblSel1 As System.Windows.Forms.Label
    Friend WithEvents LblSel2 As System.Windows.Forms.Label
    Friend WithEvents ImaClavier As System.Windows.Forms.PictureBox
    Friend WithEvents TxtBoxKit As System.Windows.Forms.TextBox
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    Friend WithEvents CptManche1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CptManche2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CptManche3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CptManche4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CptJoker1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CptJoker2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CptJoker3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CptJoker4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictJok1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictJok2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictJok3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictJok4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictSet1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictSet2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictSet3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictSet4 As System.Windows.Forms.PictureBox


End Class
