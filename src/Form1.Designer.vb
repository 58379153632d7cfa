<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Button_Abfrage = New System.Windows.Forms.Button()
        Me.List_PQUnternehmen = New System.Windows.Forms.ListView()
        Me.ColumnPQNr = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnStatusPQ = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnDatum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PQNummer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_ListeLeeren = New System.Windows.Forms.Button()
        Me.Button_print = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BenutzerdatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenFileRead = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Abfrage = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListDatei = New System.Windows.Forms.ListView()
        Me.Button_MehfrfachAbf = New System.Windows.Forms.Button()
        Me.Button_DateLaden = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LabelAbfrage = New System.Windows.Forms.Label()
        Me.Button_ListeSpeichern = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.MenuStrip1.SuspendLayout()
        Me.Abfrage.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button_Abfrage
        '
        Me.Button_Abfrage.Image = My.Resources.Resources._42
        Me.Button_Abfrage.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Abfrage.Location = New System.Drawing.Point(203, 20)
        Me.Button_Abfrage.Name = "Button_Abfrage"
        Me.Button_Abfrage.Size = New System.Drawing.Size(75, 23)
        Me.Button_Abfrage.TabIndex = 0
        Me.Button_Abfrage.Text = "Abfrage"
        Me.Button_Abfrage.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.Button_Abfrage, "Führt die Anfrage der links" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "angegebenen PQ Nummer durch")
        Me.Button_Abfrage.UseVisualStyleBackColor = True
        '
        'List_PQUnternehmen
        '
        Me.List_PQUnternehmen.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnPQNr, Me.ColumnStatusPQ, Me.ColumnDatum})
        Me.List_PQUnternehmen.FullRowSelect = True
        Me.List_PQUnternehmen.GridLines = True
        Me.List_PQUnternehmen.HideSelection = False
        Me.List_PQUnternehmen.Location = New System.Drawing.Point(405, 59)
        Me.List_PQUnternehmen.Name = "List_PQUnternehmen"
        Me.List_PQUnternehmen.ShowGroups = False
        Me.List_PQUnternehmen.ShowItemToolTips = True
        Me.List_PQUnternehmen.Size = New System.Drawing.Size(370, 324)
        Me.List_PQUnternehmen.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.List_PQUnternehmen, "Ergebnisliste der Abfrage" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "von PQ Nummern")
        Me.List_PQUnternehmen.UseCompatibleStateImageBehavior = False
        Me.List_PQUnternehmen.View = System.Windows.Forms.View.Details
        '
        'ColumnPQNr
        '
        Me.ColumnPQNr.Text = "PQ Nummer"
        Me.ColumnPQNr.Width = 110
        '
        'ColumnStatusPQ
        '
        Me.ColumnStatusPQ.Text = "Status PQ"
        Me.ColumnStatusPQ.Width = 110
        '
        'ColumnDatum
        '
        Me.ColumnDatum.Text = "Datum"
        Me.ColumnDatum.Width = 140
        '
        'PQNummer
        '
        Me.PQNummer.Location = New System.Drawing.Point(96, 22)
        Me.PQNummer.Name = "PQNummer"
        Me.PQNummer.Size = New System.Drawing.Size(89, 20)
        Me.PQNummer.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "PQ-Nummer"
        '
        'Button_ListeLeeren
        '
        Me.Button_ListeLeeren.Image = My.Resources.Resources._33
        Me.Button_ListeLeeren.Location = New System.Drawing.Point(658, 386)
        Me.Button_ListeLeeren.Name = "Button_ListeLeeren"
        Me.Button_ListeLeeren.Size = New System.Drawing.Size(64, 52)
        Me.Button_ListeLeeren.TabIndex = 4
        Me.Button_ListeLeeren.Text = "Liste Leeren"
        Me.Button_ListeLeeren.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.Button_ListeLeeren, "Leer die Abfrageliste" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "ohne zu speichern")
        Me.Button_ListeLeeren.UseVisualStyleBackColor = True
        '
        'Button_print
        '
        Me.Button_print.Image = My.Resources.Resources.Print
        Me.Button_print.Location = New System.Drawing.Point(426, 386)
        Me.Button_print.Name = "Button_print"
        Me.Button_print.Size = New System.Drawing.Size(106, 52)
        Me.Button_print.TabIndex = 5
        Me.Button_print.Text = "Liste Drucken"
        Me.Button_print.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.Button_print, "Gibt die Abfrageliste auf dem" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Standard-Drucker aus")
        Me.Button_print.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.EinstellungenToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(800, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.SpeichernToolStripMenuItem, Me.ToolStripMenuItem1, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'NeuToolStripMenuItem
        '
        Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
        Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.NeuToolStripMenuItem.Text = "Neu"
        '
        'SpeichernToolStripMenuItem
        '
        Me.SpeichernToolStripMenuItem.Name = "SpeichernToolStripMenuItem"
        Me.SpeichernToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.SpeichernToolStripMenuItem.Text = "Speichern"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(123, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Image = My.Resources.Resources._Exit
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BenutzerdatenToolStripMenuItem, Me.InfoToolStripMenuItem})
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'BenutzerdatenToolStripMenuItem
        '
        Me.BenutzerdatenToolStripMenuItem.Name = "BenutzerdatenToolStripMenuItem"
        Me.BenutzerdatenToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.BenutzerdatenToolStripMenuItem.Text = "Benutzerdaten"
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.InfoToolStripMenuItem.Text = "über PQ-VOB OnlineAbfrage"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'OpenFileRead
        '
        Me.OpenFileRead.Filter = "Textdateien (TXT)|*.txt| CSV Dateien|*.csv"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "Textdateien (TXT)|*.txt"
        '
        'Abfrage
        '
        Me.Abfrage.Controls.Add(Me.GroupBox2)
        Me.Abfrage.Controls.Add(Me.GroupBox1)
        Me.Abfrage.Location = New System.Drawing.Point(12, 40)
        Me.Abfrage.Name = "Abfrage"
        Me.Abfrage.Size = New System.Drawing.Size(368, 369)
        Me.Abfrage.TabIndex = 8
        Me.Abfrage.TabStop = False
        Me.Abfrage.Text = "Abfrage PQ Nummer(n)"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ListDatei)
        Me.GroupBox2.Controls.Add(Me.Button_MehfrfachAbf)
        Me.GroupBox2.Controls.Add(Me.Button_DateLaden)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(304, 274)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mehrfachabfrage"
        '
        'ListDatei
        '
        Me.ListDatei.FullRowSelect = True
        Me.ListDatei.GridLines = True
        Me.ListDatei.HideSelection = False
        Me.ListDatei.LabelWrap = False
        Me.ListDatei.Location = New System.Drawing.Point(6, 70)
        Me.ListDatei.MultiSelect = False
        Me.ListDatei.Name = "ListDatei"
        Me.ListDatei.ShowGroups = False
        Me.ListDatei.Size = New System.Drawing.Size(158, 198)
        Me.ListDatei.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.ListDatei, "Inhalt der geladenen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " .csv oder .txt Datei")
        Me.ListDatei.UseCompatibleStateImageBehavior = False
        Me.ListDatei.View = System.Windows.Forms.View.List
        '
        'Button_MehfrfachAbf
        '
        Me.Button_MehfrfachAbf.Enabled = False
        Me.Button_MehfrfachAbf.Image = My.Resources.Resources._42
        Me.Button_MehfrfachAbf.Location = New System.Drawing.Point(203, 245)
        Me.Button_MehfrfachAbf.Name = "Button_MehfrfachAbf"
        Me.Button_MehfrfachAbf.Size = New System.Drawing.Size(75, 23)
        Me.Button_MehfrfachAbf.TabIndex = 2
        Me.Button_MehfrfachAbf.Text = "Abfrage"
        Me.Button_MehfrfachAbf.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.Button_MehfrfachAbf, "Führt die Abfrage der links" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "aufgeführten Nummern ab")
        Me.Button_MehfrfachAbf.UseVisualStyleBackColor = True
        '
        'Button_DateLaden
        '
        Me.Button_DateLaden.Image = My.Resources.Resources._52
        Me.Button_DateLaden.Location = New System.Drawing.Point(6, 29)
        Me.Button_DateLaden.Name = "Button_DateLaden"
        Me.Button_DateLaden.Size = New System.Drawing.Size(158, 23)
        Me.Button_DateLaden.TabIndex = 1
        Me.Button_DateLaden.Text = "Datei Laden (csv, txt)"
        Me.Button_DateLaden.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.Button_DateLaden, "Laden Sie den Inhalt der " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "angegebenen Datei für die Abfrage")
        Me.Button_DateLaden.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PQNummer)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button_Abfrage)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 51)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Einzelabfrage"
        '
        'LabelAbfrage
        '
        Me.LabelAbfrage.AutoSize = True
        Me.LabelAbfrage.Location = New System.Drawing.Point(442, 40)
        Me.LabelAbfrage.Name = "LabelAbfrage"
        Me.LabelAbfrage.Size = New System.Drawing.Size(108, 13)
        Me.LabelAbfrage.TabIndex = 9
        Me.LabelAbfrage.Text = "Abfrageliste - Datum: "
        '
        'Button_ListeSpeichern
        '
        Me.Button_ListeSpeichern.Image = My.Resources.Resources.Save
        Me.Button_ListeSpeichern.Location = New System.Drawing.Point(538, 386)
        Me.Button_ListeSpeichern.Name = "Button_ListeSpeichern"
        Me.Button_ListeSpeichern.Size = New System.Drawing.Size(108, 52)
        Me.Button_ListeSpeichern.TabIndex = 10
        Me.Button_ListeSpeichern.Text = "Liste Speichern"
        Me.Button_ListeSpeichern.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.ToolTip1.SetToolTip(Me.Button_ListeSpeichern, "Speichert die Abfrageliste" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "in einer .txt Datei ab")
        Me.Button_ListeSpeichern.UseVisualStyleBackColor = True
        '
        'PrintDocument1
        '
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Button_ListeSpeichern)
        Me.Controls.Add(Me.LabelAbfrage)
        Me.Controls.Add(Me.Abfrage)
        Me.Controls.Add(Me.Button_print)
        Me.Controls.Add(Me.Button_ListeLeeren)
        Me.Controls.Add(Me.List_PQUnternehmen)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "PQ-VOB OnlineAbfrage"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Abfrage.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Button_Abfrage As Button
    Friend WithEvents List_PQUnternehmen As ListView
    Friend WithEvents ColumnPQNr As ColumnHeader
    Friend WithEvents ColumnStatusPQ As ColumnHeader
    Friend WithEvents PQNummer As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button_ListeLeeren As Button
    Friend WithEvents Button_print As Button
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents DateiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EinstellungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents OpenFileRead As OpenFileDialog
    Friend WithEvents SaveFileDialog As SaveFileDialog
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Abfrage As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Button_MehfrfachAbf As Button
    Friend WithEvents Button_DateLaden As Button
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents NeuToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpeichernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BenutzerdatenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LabelAbfrage As Label
    Friend WithEvents InfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListDatei As ListView
    Friend WithEvents Button_ListeSpeichern As Button
    Friend WithEvents ColumnDatum As ColumnHeader
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
End Class
