<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Einstellungen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form_Einstellungen))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PQPW = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.LinkNutzungsbedingungen = New System.Windows.Forms.LinkLabel
        Me.Senden = New System.Windows.Forms.Button
        Me.AGB = New System.Windows.Forms.CheckBox
        Me.TextBenutzer = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.ComboLand = New System.Windows.Forms.ComboBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextEmail = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button_Lizenz = New System.Windows.Forms.Button
        Me.Button_PWSichern = New System.Windows.Forms.Button
        Me.TextPW = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PQPW)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.LinkNutzungsbedingungen)
        Me.GroupBox1.Controls.Add(Me.Senden)
        Me.GroupBox1.Controls.Add(Me.AGB)
        Me.GroupBox1.Controls.Add(Me.TextBenutzer)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.ComboLand)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextEmail)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(25, 138)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(418, 271)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Registrierung beim RALNOLIO Verein"
        Me.ToolTip1.SetToolTip(Me.GroupBox1, "Eine Registrierung beim RALNOLIO-Verein  ist erst möglich wenn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie dieses Programm erworben haben " & _
                "- klicken Sie hierzu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bitte auf dne Button <Programm kaufen>.")
        '
        'PQPW
        '
        Me.PQPW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PQPW.ForeColor = System.Drawing.Color.Black
        Me.PQPW.Location = New System.Drawing.Point(157, 245)
        Me.PQPW.Name = "PQPW"
        Me.PQPW.Size = New System.Drawing.Size(222, 20)
        Me.PQPW.TabIndex = 21
        Me.PQPW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.PQPW, "Bitte tragen Sie hier das Passwort, welches Sie" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "vom RALNOLIO-Verein erhalten haben ein.")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 248)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 13)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Passwort (vom RALNOLIO-Verein)"
        '
        'LinkNutzungsbedingungen
        '
        Me.LinkNutzungsbedingungen.AutoSize = True
        Me.LinkNutzungsbedingungen.Location = New System.Drawing.Point(281, 198)
        Me.LinkNutzungsbedingungen.Name = "LinkNutzungsbedingungen"
        Me.LinkNutzungsbedingungen.Size = New System.Drawing.Size(114, 13)
        Me.LinkNutzungsbedingungen.TabIndex = 19
        Me.LinkNutzungsbedingungen.TabStop = True
        Me.LinkNutzungsbedingungen.Text = "Nutzungsbedingungen"
        '
        'Senden
        '
        Me.Senden.Enabled = False
        Me.Senden.Image = CType(resources.GetObject("Senden.Image"), System.Drawing.Image)
        Me.Senden.Location = New System.Drawing.Point(321, 27)
        Me.Senden.Name = "Senden"
        Me.Senden.Size = New System.Drawing.Size(76, 70)
        Me.Senden.TabIndex = 18
        Me.Senden.Text = "Senden"
        Me.Senden.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Senden.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.Senden, "Bitte geben Sie eine gültige eMail Adresse ein und bestätigen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie die Zustimmung der Nutzungsbedingungen duch Anklicken" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "des Optionsfel" & _
                "des.")
        Me.Senden.UseVisualStyleBackColor = True
        '
        'AGB
        '
        Me.AGB.AutoSize = True
        Me.AGB.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.AGB.Location = New System.Drawing.Point(22, 197)
        Me.AGB.Name = "AGB"
        Me.AGB.Size = New System.Drawing.Size(254, 17)
        Me.AGB.TabIndex = 17
        Me.AGB.Text = "Ich stimme hiermit den Nutzungsbedingungen zu"
        Me.ToolTip1.SetToolTip(Me.AGB, "Die Zustimmung ist erforderlich zur Absendung" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "der Registrierung.")
        Me.AGB.UseVisualStyleBackColor = False
        '
        'TextBenutzer
        '
        Me.TextBenutzer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBenutzer.ForeColor = System.Drawing.Color.Silver
        Me.TextBenutzer.Location = New System.Drawing.Point(157, 171)
        Me.TextBenutzer.Name = "TextBenutzer"
        Me.TextBenutzer.Size = New System.Drawing.Size(222, 20)
        Me.TextBenutzer.TabIndex = 16
        Me.TextBenutzer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBenutzer, "Geben Sie hier den Benutzernamen ein," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "den Sie beim Antrag an den RALNOLIO Verein eingeben")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(20, 174)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Benutzername (Vorschlag)"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(108, 145)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(194, 20)
        Me.TextBox6.TabIndex = 14
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(195, 115)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(55, 20)
        Me.TextBox5.TabIndex = 13
        '
        'ComboLand
        '
        Me.ComboLand.FormattingEnabled = True
        Me.ComboLand.Items.AddRange(New Object() {"DE", "AT"})
        Me.ComboLand.Location = New System.Drawing.Point(108, 115)
        Me.ComboLand.Name = "ComboLand"
        Me.ComboLand.Size = New System.Drawing.Size(36, 21)
        Me.ComboLand.TabIndex = 12
        Me.ComboLand.Text = "DE"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(108, 89)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(194, 20)
        Me.TextBox3.TabIndex = 10
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(108, 63)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(194, 20)
        Me.TextBox2.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(71, 148)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Ort"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 121)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Länderkennung"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(162, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "PLZ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(38, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(64, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Strasse /Nr."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Name, Vorname"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "eMail Adresse"
        '
        'TextEmail
        '
        Me.TextEmail.Location = New System.Drawing.Point(108, 28)
        Me.TextEmail.Name = "TextEmail"
        Me.TextEmail.ReadOnly = True
        Me.TextEmail.Size = New System.Drawing.Size(194, 20)
        Me.TextEmail.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TextBox7)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.Button_Lizenz)
        Me.GroupBox2.Controls.Add(Me.Button_PWSichern)
        Me.GroupBox2.Controls.Add(Me.TextPW)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Location = New System.Drawing.Point(25, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(418, 120)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Erwerb des Programmes und Feischaltung"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(101, 29)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(179, 20)
        Me.TextBox7.TabIndex = 23
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(9, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Name, Vorname"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 13)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "eMail Adresse"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(101, 55)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(179, 20)
        Me.TextBox1.TabIndex = 20
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_Lizenz
        '
        Me.Button_Lizenz.Location = New System.Drawing.Point(289, 29)
        Me.Button_Lizenz.Name = "Button_Lizenz"
        Me.Button_Lizenz.Size = New System.Drawing.Size(108, 29)
        Me.Button_Lizenz.TabIndex = 19
        Me.Button_Lizenz.Text = "Lizenz erwerben"
        Me.Button_Lizenz.UseVisualStyleBackColor = True
        '
        'Button_PWSichern
        '
        Me.Button_PWSichern.Location = New System.Drawing.Point(289, 79)
        Me.Button_PWSichern.Name = "Button_PWSichern"
        Me.Button_PWSichern.Size = New System.Drawing.Size(108, 23)
        Me.Button_PWSichern.TabIndex = 18
        Me.Button_PWSichern.Text = "Freischalten"
        Me.ToolTip1.SetToolTip(Me.Button_PWSichern, "Schaltet die Lizenznummer frei und " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "speichert sie auf dem aktuellen Rechn" & _
                "er.")
        Me.Button_PWSichern.UseVisualStyleBackColor = True
        '
        'TextPW
        '
        Me.TextPW.Location = New System.Drawing.Point(101, 81)
        Me.TextPW.Name = "TextPW"
        Me.TextPW.Size = New System.Drawing.Size(179, 20)
        Me.TextPW.TabIndex = 17
        Me.TextPW.Text = "DEMO"
        Me.TextPW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextPW, "Geben Sie hier bitte die Lizenznummer ein, welche Sie" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nach dem Kauf an Ihre" & _
                " eMail Adresse geschickt bekommen haben.")
        Me.TextPW.WordWrap = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Lizenz Nummer"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(287, 415)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(156, 23)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Speichern"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form_Einstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(477, 450)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form_Einstellungen"
        Me.Text = "Einstellungen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBenutzer As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents ComboLand As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextEmail As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextPW As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents AGB As System.Windows.Forms.CheckBox
    Friend WithEvents Senden As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LinkNutzungsbedingungen As System.Windows.Forms.LinkLabel
    Friend WithEvents Button_PWSichern As System.Windows.Forms.Button
    Friend WithEvents Button_Lizenz As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PQPW As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
