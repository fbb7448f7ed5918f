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
        Me.Btndeinstal = New System.Windows.Forms.Button()
        Me.PnlInstal = New System.Windows.Forms.Panel()
        Me.BtnValid = New System.Windows.Forms.Button()
        Me.TxtReponse = New System.Windows.Forms.TextBox()
        Me.Lblquestion = New System.Windows.Forms.Label()
        Me.LblRep = New System.Windows.Forms.Label()
        Me.LblOrg = New System.Windows.Forms.Label()
        Me.PnlChx = New System.Windows.Forms.Panel()
        Me.BtnChoix = New System.Windows.Forms.Button()
        Me.CboChx = New System.Windows.Forms.ComboBox()
        Me.LblChx = New System.Windows.Forms.Label()
        Me.PnlInstal.SuspendLayout()
        Me.PnlChx.SuspendLayout()
        Me.SuspendLayout()
        '
        'Btndeinstal
        '
        Me.Btndeinstal.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btndeinstal.Location = New System.Drawing.Point(0, 0)
        Me.Btndeinstal.Name = "Btndeinstal"
        Me.Btndeinstal.Size = New System.Drawing.Size(399, 274)
        Me.Btndeinstal.TabIndex = 5
        Me.Btndeinstal.Text = "REINSTALLER"
        Me.Btndeinstal.UseVisualStyleBackColor = True
        Me.Btndeinstal.Visible = False
        '
        'PnlInstal
        '
        Me.PnlInstal.Controls.Add(Me.Btndeinstal)
        Me.PnlInstal.Controls.Add(Me.BtnValid)
        Me.PnlInstal.Controls.Add(Me.TxtReponse)
        Me.PnlInstal.Controls.Add(Me.Lblquestion)
        Me.PnlInstal.Controls.Add(Me.LblRep)
        Me.PnlInstal.Controls.Add(Me.LblOrg)
        Me.PnlInstal.Location = New System.Drawing.Point(213, 61)
        Me.PnlInstal.Name = "PnlInstal"
        Me.PnlInstal.Size = New System.Drawing.Size(399, 274)
        Me.PnlInstal.TabIndex = 4
        '
        'BtnValid
        '
        Me.BtnValid.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnValid.Location = New System.Drawing.Point(93, 182)
        Me.BtnValid.Name = "BtnValid"
        Me.BtnValid.Size = New System.Drawing.Size(220, 43)
        Me.BtnValid.TabIndex = 4
        Me.BtnValid.Text = "ENREGISTRER"
        Me.BtnValid.UseVisualStyleBackColor = True
        '
        'TxtReponse
        '
        Me.TxtReponse.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtReponse.Location = New System.Drawing.Point(205, 104)
        Me.TxtReponse.Name = "TxtReponse"
        Me.TxtReponse.Size = New System.Drawing.Size(165, 30)
        Me.TxtReponse.TabIndex = 3
        Me.TxtReponse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TxtReponse.WordWrap = False
        '
        'Lblquestion
        '
        Me.Lblquestion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lblquestion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lblquestion.Location = New System.Drawing.Point(205, 47)
        Me.Lblquestion.Name = "Lblquestion"
        Me.Lblquestion.Size = New System.Drawing.Size(165, 32)
        Me.Lblquestion.TabIndex = 2
        Me.Lblquestion.Text = "Label1"
        Me.Lblquestion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblRep
        '
        Me.LblRep.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblRep.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblRep.Location = New System.Drawing.Point(23, 104)
        Me.LblRep.Name = "LblRep"
        Me.LblRep.Size = New System.Drawing.Size(154, 30)
        Me.LblRep.TabIndex = 1
        Me.LblRep.Text = "Code Réponse"
        Me.LblRep.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOrg
        '
        Me.LblOrg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblOrg.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblOrg.Location = New System.Drawing.Point(23, 47)
        Me.LblOrg.Name = "LblOrg"
        Me.LblOrg.Size = New System.Drawing.Size(154, 32)
        Me.LblOrg.TabIndex = 0
        Me.LblOrg.Text = "Code Installation"
        Me.LblOrg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlChx
        '
        Me.PnlChx.Controls.Add(Me.BtnChoix)
        Me.PnlChx.Controls.Add(Me.CboChx)
        Me.PnlChx.Controls.Add(Me.LblChx)
        Me.PnlChx.Location = New System.Drawing.Point(213, 367)
        Me.PnlChx.Name = "PnlChx"
        Me.PnlChx.Size = New System.Drawing.Size(399, 42)
        Me.PnlChx.TabIndex = 7
        Me.PnlChx.Visible = False
        '
        'BtnChoix
        '
        Me.BtnChoix.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnChoix.Location = New System.Drawing.Point(307, 4)
        Me.BtnChoix.Name = "BtnChoix"
        Me.BtnChoix.Size = New System.Drawing.Size(89, 35)
        Me.BtnChoix.TabIndex = 8
        Me.BtnChoix.Text = "Valider"
        Me.BtnChoix.UseVisualStyleBackColor = True
        '
        'CboChx
        '
        Me.CboChx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CboChx.FormattingEnabled = True
        Me.CboChx.Location = New System.Drawing.Point(215, 6)
        Me.CboChx.Name = "CboChx"
        Me.CboChx.Size = New System.Drawing.Size(76, 33)
        Me.CboChx.TabIndex = 7
        '
        'LblChx
        '
        Me.LblChx.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblChx.Location = New System.Drawing.Point(3, 9)
        Me.LblChx.Name = "LblChx"
        Me.LblChx.Size = New System.Drawing.Size(206, 24)
        Me.LblChx.TabIndex = 6
        Me.LblChx.Text = "Vers quel support ?"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 442)
        Me.Controls.Add(Me.PnlChx)
        Me.Controls.Add(Me.PnlInstal)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Text = "SETUP COMPTEUR"
        Me.PnlInstal.ResumeLayout(False)
        Me.PnlInstal.PerformLayout()
        Me.PnlChx.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Btndeinstal As Button
    Friend WithEvents PnlInstal As Panel
    Friend WithEvents BtnValid As Button
    Friend WithEvents TxtReponse As TextBox
    Friend WithEvents Lblquestion As Label
    Friend WithEvents LblRep As Label
    Friend WithEvents LblOrg As Label
    Friend WithEvents PnlChx As Panel
    Friend WithEvents LblChx As Label
    Friend WithEvents CboChx As ComboBox
    Friend WithEvents BtnChoix As Button
End Class
