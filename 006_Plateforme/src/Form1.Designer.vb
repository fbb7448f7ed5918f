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
        LblTitre = New Label()
        ImgQuit = New PictureBox()
        LstFile = New ListBox()
        LstAppli = New ListBox()
        LblTitre1 = New Label()
        LblTitre2 = New Label()
        CType(ImgQuit, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' LblTitre
        ' 
        LblTitre.Location = New Point(39, 9)
        LblTitre.Name = "LblTitre"
        LblTitre.Size = New Size(53, 20)
        LblTitre.TabIndex = 0
        LblTitre.Text = "Label1"
        LblTitre.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' ImgQuit
        ' 
        ImgQuit.Location = New Point(84, 352)
        ImgQuit.Name = "ImgQuit"
        ImgQuit.Size = New Size(56, 16)
        ImgQuit.TabIndex = 1
        ImgQuit.TabStop = False
        ' 
        ' LstFile
        ' 
        LstFile.BorderStyle = BorderStyle.FixedSingle
        LstFile.FormattingEnabled = True
        LstFile.Location = New Point(171, 33)
        LstFile.Name = "LstFile"
        LstFile.Size = New Size(555, 182)
        LstFile.Sorted = True
        LstFile.TabIndex = 9
        LstFile.Visible = False
        ' 
        ' LstAppli
        ' 
        LstAppli.BorderStyle = BorderStyle.FixedSingle
        LstAppli.FormattingEnabled = True
        LstAppli.Location = New Point(242, 182)
        LstAppli.Name = "LstAppli"
        LstAppli.Size = New Size(276, 62)
        LstAppli.TabIndex = 15
        LstAppli.Visible = False
        ' 
        ' LblTitre1
        ' 
        LblTitre1.BorderStyle = BorderStyle.FixedSingle
        LblTitre1.Location = New Point(254, 302)
        LblTitre1.Name = "LblTitre1"
        LblTitre1.Size = New Size(190, 43)
        LblTitre1.TabIndex = 16
        LblTitre1.TextAlign = ContentAlignment.MiddleRight
        LblTitre1.Visible = False
        ' 
        ' LblTitre2
        ' 
        LblTitre2.BorderStyle = BorderStyle.FixedSingle
        LblTitre2.Location = New Point(501, 302)
        LblTitre2.Name = "LblTitre2"
        LblTitre2.Size = New Size(190, 43)
        LblTitre2.TabIndex = 17
        LblTitre2.Visible = False
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(8F, 20F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1024, 524)
        ControlBox = False
        Controls.Add(LblTitre2)
        Controls.Add(LblTitre1)
        Controls.Add(LstAppli)
        Controls.Add(LstFile)
        Controls.Add(ImgQuit)
        Controls.Add(LblTitre)
        FormBorderStyle = FormBorderStyle.None
        Name = "Form1"
        Text = "Form1"
        CType(ImgQuit, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)

    End Sub

    Friend WithEvents LblTitre As Label
    Friend WithEvents ImgQuit As PictureBox
    Friend WithEvents LstFile As ListBox
    Friend WithEvents LstAppli As ListBox
    Friend WithEvents LblTitre1 As Label
    Friend WithEvents LblTitre2 As Label

End Class
