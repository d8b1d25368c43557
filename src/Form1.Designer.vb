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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ListViewValeurs = New System.Windows.Forms.ListView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Dessin = New System.Windows.Forms.PictureBox()
        Me.EffacerDessin = New System.Windows.Forms.Button()
        Me.Supprimer = New System.Windows.Forms.Button()
        Me.ZoneSaisie = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.LongueurModifier = New System.Windows.Forms.TextBox()
        Me.ButtonAnnuler = New System.Windows.Forms.Button()
        Me.ButtonConfirmer = New System.Windows.Forms.Button()
        Me.ButtonModifier = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Dessin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.ListViewValeurs)
        Me.Panel1.Location = New System.Drawing.Point(5, 184)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(577, 76)
        Me.Panel1.TabIndex = 29
        '
        'ListViewValeurs
        '
        Me.ListViewValeurs.Font = New System.Drawing.Font("Georgia", 14.25!)
        Me.ListViewValeurs.GridLines = True
        Me.ListViewValeurs.Location = New System.Drawing.Point(0, 0)
        Me.ListViewValeurs.Name = "ListViewValeurs"
        Me.ListViewValeurs.Size = New System.Drawing.Size(100, 59)
        Me.ListViewValeurs.TabIndex = 0
        Me.ListViewValeurs.UseCompatibleStateImageBehavior = False
        '
        'Panel2
        '
        Me.Panel2.AutoScroll = True
        Me.Panel2.Controls.Add(Me.Dessin)
        Me.Panel2.Location = New System.Drawing.Point(7, 266)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(575, 170)
        Me.Panel2.TabIndex = 33
        '
        'Dessin
        '
        Me.Dessin.BackColor = System.Drawing.Color.White
        Me.Dessin.Location = New System.Drawing.Point(12, 11)
        Me.Dessin.Name = "Dessin"
        Me.Dessin.Size = New System.Drawing.Size(547, 132)
        Me.Dessin.TabIndex = 0
        Me.Dessin.TabStop = False
        '
        'EffacerDessin
        '
        Me.EffacerDessin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EffacerDessin.Location = New System.Drawing.Point(8, 130)
        Me.EffacerDessin.Name = "EffacerDessin"
        Me.EffacerDessin.Size = New System.Drawing.Size(419, 36)
        Me.EffacerDessin.TabIndex = 32
        Me.EffacerDessin.Text = "Effacer le Tous"
        Me.EffacerDessin.UseVisualStyleBackColor = True
        '
        'Supprimer
        '
        Me.Supprimer.Enabled = False
        Me.Supprimer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Supprimer.Location = New System.Drawing.Point(121, 78)
        Me.Supprimer.Name = "Supprimer"
        Me.Supprimer.Size = New System.Drawing.Size(306, 46)
        Me.Supprimer.TabIndex = 31
        Me.Supprimer.Text = "Supprimer travée sélectionnée"
        Me.Supprimer.UseVisualStyleBackColor = True
        '
        'ZoneSaisie
        '
        Me.ZoneSaisie.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZoneSaisie.Location = New System.Drawing.Point(194, 8)
        Me.ZoneSaisie.Name = "ZoneSaisie"
        Me.ZoneSaisie.Size = New System.Drawing.Size(233, 20)
        Me.ZoneSaisie.TabIndex = 30
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Georgia", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox1.Location = New System.Drawing.Point(519, 11)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(65, 24)
        Me.TextBox1.TabIndex = 34
        '
        'ComboBox1
        '
        Me.ComboBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.Font = New System.Drawing.Font("Georgia", 11.0!)
        Me.ComboBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.IntegralHeight = False
        Me.ComboBox1.Location = New System.Drawing.Point(13, 25)
        Me.ComboBox1.MaxLength = 2
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(77, 26)
        Me.ComboBox1.TabIndex = 316
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 20)
        Me.Label1.TabIndex = 317
        Me.Label1.Text = "Travée N :"
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.ButtonAnnuler)
        Me.Panel3.Controls.Add(Me.EffacerDessin)
        Me.Panel3.Controls.Add(Me.ButtonConfirmer)
        Me.Panel3.Controls.Add(Me.ButtonModifier)
        Me.Panel3.Controls.Add(Me.ZoneSaisie)
        Me.Panel3.Controls.Add(Me.Supprimer)
        Me.Panel3.Location = New System.Drawing.Point(76, 5)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(437, 173)
        Me.Panel3.TabIndex = 318
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(7, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 20)
        Me.Label2.TabIndex = 320
        Me.Label2.Text = "Longueur de la Travée :"
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel4.Controls.Add(Me.LongueurModifier)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Controls.Add(Me.ComboBox1)
        Me.Panel4.Location = New System.Drawing.Point(8, 36)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(107, 88)
        Me.Panel4.TabIndex = 321
        '
        'LongueurModifier
        '
        Me.LongueurModifier.Enabled = False
        Me.LongueurModifier.Font = New System.Drawing.Font("Georgia", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LongueurModifier.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LongueurModifier.Location = New System.Drawing.Point(13, 57)
        Me.LongueurModifier.Name = "LongueurModifier"
        Me.LongueurModifier.Size = New System.Drawing.Size(77, 24)
        Me.LongueurModifier.TabIndex = 319
        '
        'ButtonAnnuler
        '
        Me.ButtonAnnuler.Enabled = False
        Me.ButtonAnnuler.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAnnuler.Location = New System.Drawing.Point(329, 36)
        Me.ButtonAnnuler.Name = "ButtonAnnuler"
        Me.ButtonAnnuler.Size = New System.Drawing.Size(98, 36)
        Me.ButtonAnnuler.TabIndex = 320
        Me.ButtonAnnuler.Text = "Annuler"
        Me.ButtonAnnuler.UseVisualStyleBackColor = True
        '
        'ButtonConfirmer
        '
        Me.ButtonConfirmer.Enabled = False
        Me.ButtonConfirmer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonConfirmer.Location = New System.Drawing.Point(225, 36)
        Me.ButtonConfirmer.Name = "ButtonConfirmer"
        Me.ButtonConfirmer.Size = New System.Drawing.Size(98, 36)
        Me.ButtonConfirmer.TabIndex = 319
        Me.ButtonConfirmer.Text = "Confirmer"
        Me.ButtonConfirmer.UseVisualStyleBackColor = True
        '
        'ButtonModifier
        '
        Me.ButtonModifier.Enabled = False
        Me.ButtonModifier.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonModifier.Location = New System.Drawing.Point(121, 36)
        Me.ButtonModifier.Name = "ButtonModifier"
        Me.ButtonModifier.Size = New System.Drawing.Size(98, 36)
        Me.ButtonModifier.TabIndex = 318
        Me.ButtonModifier.Text = "Modifier"
        Me.ButtonModifier.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Location = New System.Drawing.Point(5, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 23)
        Me.Button1.TabIndex = 320
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 444)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.Dessin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ListViewValeurs As System.Windows.Forms.ListView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Dessin As System.Windows.Forms.PictureBox
    Friend WithEvents EffacerDessin As System.Windows.Forms.Button
    Friend WithEvents Supprimer As System.Windows.Forms.Button
    Friend WithEvents ZoneSaisie As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents ButtonAnnuler As System.Windows.Forms.Button
    Friend WithEvents ButtonConfirmer As System.Windows.Forms.Button
    Friend WithEvents ButtonModifier As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LongueurModifier As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
