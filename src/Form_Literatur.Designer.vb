<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form_Literatur
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBedingungen = New System.Windows.Forms.TextBox
        Me.ButtonSchliessen = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TextBedingungen
        '
        Me.TextBedingungen.Location = New System.Drawing.Point(12, 12)
        Me.TextBedingungen.Multiline = True
        Me.TextBedingungen.Name = "TextBedingungen"
        Me.TextBedingungen.ReadOnly = True
        Me.TextBedingungen.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBedingungen.Size = New System.Drawing.Size(460, 200)
        Me.TextBedingungen.TabIndex = 1
        Me.TextBedingungen.Text = "Nutzungsbedingungen für die Online Abfrage" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "1. Die Daten werden nur zum Zwecke der Präqualifikation und nicht kommerziell genutzt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "2. Es erfolgt keine Weitergabe der Daten an Dritte." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & _
            "3. Der RALNOLIO-Verein kann den Zugang jederzeit widerrufen, falls der Verdacht auf missbräuchliche Nutzung oder Angriffe auf den Server festgestellt werden."
        '
        'ButtonSchliessen
        '
        Me.ButtonSchliessen.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonSchliessen.Location = New System.Drawing.Point(372, 222)
        Me.ButtonSchliessen.Name = "ButtonSchliessen"
        Me.ButtonSchliessen.Size = New System.Drawing.Size(100, 23)
        Me.ButtonSchliessen.TabIndex = 0
        Me.ButtonSchliessen.Text = "Schließen"
        Me.ButtonSchliessen.UseVisualStyleBackColor = True
        '
        'Form_Literatur
        '
        Me.AcceptButton = Me.ButtonSchliessen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 257)
        Me.Controls.Add(Me.TextBedingungen)
        Me.Controls.Add(Me.ButtonSchliessen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form_Literatur"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nutzungsbedingungen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBedingungen As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSchliessen As System.Windows.Forms.Button
End Class
