<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AZErfassung
    Inherits IntraSell_Net_Base.AbstractForm

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents OfmitarbeiterTableAdapter1 As IntraSell_Net_Base.dsTouchVorgangTableAdapters.ofmitarbeiterTableAdapter
    Friend WithEvents dgvArbeitszeit As System.Windows.Forms.DataGridView
    Friend WithEvents cbMitarbeiter As System.Windows.Forms.ComboBox
    Friend WithEvents cbMonat As System.Windows.Forms.ComboBox
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents DsArbeitszeiterfassung As TorraRa.dsArbeitszeiterfassung
    Friend WithEvents OfmitarbeiterarbeitszeitBindingSource As System.Windows.Forms.BindingSource
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Ofmitarbeiter_arbeitszeitTableAdapter As TorraRa.dsArbeitszeiterfassungTableAdapters.ofmitarbeiter_arbeitszeitTableAdapter
    Friend WithEvents cbJahr As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ArbeitszeiterfassungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WochenplanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnWochenplanAusfüllen As Button
    Friend WithEvents ButtonDruckenWochenplan As Button
    Friend WithEvents ButtonWochenplan As Button
    Friend WithEvents cbPosition As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents DatumDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents StartDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EndeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PauseDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Start2 As DataGridViewTextBoxColumn
    Friend WithEvents Ende2 As DataGridViewTextBoxColumn
    Friend WithEvents Pause2 As DataGridViewTextBoxColumn
    Friend WithEvents Art As DataGridViewComboBoxColumn
    Friend WithEvents SollStundenDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents IstStunden As DataGridViewTextBoxColumn
    Friend WithEvents Notiz As DataGridViewTextBoxColumn
    Friend WithEvents ImportierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Button1 As Button
    Friend WithEvents Label2 As Label

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.cbPosition = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonWochenplan = New System.Windows.Forms.Button()
        Me.ButtonDruckenWochenplan = New System.Windows.Forms.Button()
        Me.btnWochenplanAusfüllen = New System.Windows.Forms.Button()
        Me.cbJahr = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.cbMitarbeiter = New System.Windows.Forms.ComboBox()
        Me.cbMonat = New System.Windows.Forms.ComboBox()
        Me.dgvArbeitszeit = New System.Windows.Forms.DataGridView()
        Me.DatumDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StartDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EndeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PauseDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Start2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ende2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pause2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Art = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.SollStundenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IstStunden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notiz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OfmitarbeiterarbeitszeitBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.DsArbeitszeiterfassung = New TorraRa.dsArbeitszeiterfassung()
        Me.OfmitarbeiterTableAdapter1 = New IntraSell_Net_Base.dsTouchVorgangTableAdapters.ofmitarbeiterTableAdapter()
        Me.Ofmitarbeiter_arbeitszeitTableAdapter = New TorraRa.dsArbeitszeiterfassungTableAdapters.ofmitarbeiter_arbeitszeitTableAdapter()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ArbeitszeiterfassungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WochenplanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.dgvArbeitszeit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfmitarbeiterarbeitszeitBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsArbeitszeiterfassung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonSchliessen
        '
        Me.ButtonSchliessen.Location = New System.Drawing.Point(1098, 966)
        Me.ButtonSchliessen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonSchliessen.Size = New System.Drawing.Size(96, 98)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(5, 86)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Monat"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 9)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Mitarbeiter:"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnPrint.Location = New System.Drawing.Point(5, 229)
        Me.btnPrint.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(198, 60)
        Me.btnPrint.TabIndex = 2
        Me.btnPrint.Text = "&AZ Nachweis drucken"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 65)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbPosition)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonWochenplan)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ButtonDruckenWochenplan)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnWochenplanAusfüllen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbJahr)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnSpeichern)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbMitarbeiter)
        Me.SplitContainer1.Panel1.Controls.Add(Me.cbMonat)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnPrint)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgvArbeitszeit)
        Me.SplitContainer1.Size = New System.Drawing.Size(1008, 697)
        Me.SplitContainer1.SplitterDistance = 220
        Me.SplitContainer1.SplitterWidth = 6
        Me.SplitContainer1.TabIndex = 4
        '
        'cbPosition
        '
        Me.cbPosition.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbPosition.FormattingEnabled = True
        Me.cbPosition.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cbPosition.Location = New System.Drawing.Point(89, 121)
        Me.cbPosition.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbPosition.Name = "cbPosition"
        Me.cbPosition.Size = New System.Drawing.Size(114, 28)
        Me.cbPosition.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(5, 124)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Position"
        '
        'ButtonWochenplan
        '
        Me.ButtonWochenplan.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonWochenplan.Location = New System.Drawing.Point(4, 439)
        Me.ButtonWochenplan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonWochenplan.Name = "ButtonWochenplan"
        Me.ButtonWochenplan.Size = New System.Drawing.Size(198, 60)
        Me.ButtonWochenplan.TabIndex = 10
        Me.ButtonWochenplan.Text = "&Wochenplan"
        Me.ButtonWochenplan.UseVisualStyleBackColor = True
        '
        'ButtonDruckenWochenplan
        '
        Me.ButtonDruckenWochenplan.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.ButtonDruckenWochenplan.Location = New System.Drawing.Point(5, 369)
        Me.ButtonDruckenWochenplan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ButtonDruckenWochenplan.Name = "ButtonDruckenWochenplan"
        Me.ButtonDruckenWochenplan.Size = New System.Drawing.Size(198, 60)
        Me.ButtonDruckenWochenplan.TabIndex = 9
        Me.ButtonDruckenWochenplan.Text = "&Wochenplan drucken"
        Me.ButtonDruckenWochenplan.UseVisualStyleBackColor = True
        '
        'btnWochenplanAusfüllen
        '
        Me.btnWochenplanAusfüllen.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnWochenplanAusfüllen.Location = New System.Drawing.Point(5, 299)
        Me.btnWochenplanAusfüllen.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnWochenplanAusfüllen.Name = "btnWochenplanAusfüllen"
        Me.btnWochenplanAusfüllen.Size = New System.Drawing.Size(198, 60)
        Me.btnWochenplanAusfüllen.TabIndex = 8
        Me.btnWochenplanAusfüllen.Text = "laut &Wochenplan ausfüllen"
        Me.btnWochenplanAusfüllen.UseVisualStyleBackColor = True
        '
        'cbJahr
        '
        Me.cbJahr.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbJahr.FormattingEnabled = True
        Me.cbJahr.Items.AddRange(New Object() {"2024", "2025", "2026"})
        Me.cbJahr.Location = New System.Drawing.Point(89, 44)
        Me.cbJahr.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbJahr.Name = "cbJahr"
        Me.cbJahr.Size = New System.Drawing.Size(114, 28)
        Me.cbJahr.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(5, 47)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 20)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Jahr"
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.btnSpeichern.Location = New System.Drawing.Point(5, 159)
        Me.btnSpeichern.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(198, 60)
        Me.btnSpeichern.TabIndex = 5
        Me.btnSpeichern.Text = "&Speichern"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'cbMitarbeiter
        '
        Me.cbMitarbeiter.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbMitarbeiter.FormattingEnabled = True
        Me.cbMitarbeiter.Location = New System.Drawing.Point(89, 6)
        Me.cbMitarbeiter.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbMitarbeiter.Name = "cbMitarbeiter"
        Me.cbMitarbeiter.Size = New System.Drawing.Size(114, 28)
        Me.cbMitarbeiter.TabIndex = 4
        '
        'cbMonat
        '
        Me.cbMonat.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.cbMonat.FormattingEnabled = True
        Me.cbMonat.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cbMonat.Location = New System.Drawing.Point(89, 83)
        Me.cbMonat.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cbMonat.Name = "cbMonat"
        Me.cbMonat.Size = New System.Drawing.Size(114, 28)
        Me.cbMonat.TabIndex = 3
        '
        'dgvArbeitszeit
        '
        Me.dgvArbeitszeit.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.dgvArbeitszeit.AllowUserToAddRows = False
        Me.dgvArbeitszeit.AutoGenerateColumns = False
        Me.dgvArbeitszeit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvArbeitszeit.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DatumDataGridViewTextBoxColumn, Me.StartDataGridViewTextBoxColumn, Me.EndeDataGridViewTextBoxColumn, Me.PauseDataGridViewTextBoxColumn, Me.Start2, Me.Ende2, Me.Pause2, Me.Art, Me.SollStundenDataGridViewTextBoxColumn, Me.IstStunden, Me.Notiz})
        Me.dgvArbeitszeit.DataSource = Me.OfmitarbeiterarbeitszeitBindingSource
        Me.dgvArbeitszeit.Location = New System.Drawing.Point(4, 12)
        Me.dgvArbeitszeit.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.dgvArbeitszeit.Name = "dgvArbeitszeit"
        Me.dgvArbeitszeit.Size = New System.Drawing.Size(749, 581)
        Me.dgvArbeitszeit.TabIndex = 0
        '
        'DatumDataGridViewTextBoxColumn
        '
        Me.DatumDataGridViewTextBoxColumn.DataPropertyName = "Datum"
        Me.DatumDataGridViewTextBoxColumn.HeaderText = "Datum"
        Me.DatumDataGridViewTextBoxColumn.Name = "DatumDataGridViewTextBoxColumn"
        '
        'StartDataGridViewTextBoxColumn
        '
        Me.StartDataGridViewTextBoxColumn.DataPropertyName = "Start"
        Me.StartDataGridViewTextBoxColumn.HeaderText = "Start (Std)"
        Me.StartDataGridViewTextBoxColumn.Name = "StartDataGridViewTextBoxColumn"
        '
        'EndeDataGridViewTextBoxColumn
        '
        Me.EndeDataGridViewTextBoxColumn.DataPropertyName = "Ende"
        Me.EndeDataGridViewTextBoxColumn.HeaderText = "Ende (Std)"
        Me.EndeDataGridViewTextBoxColumn.Name = "EndeDataGridViewTextBoxColumn"
        '
        'PauseDataGridViewTextBoxColumn
        '
        Me.PauseDataGridViewTextBoxColumn.DataPropertyName = "Pause"
        Me.PauseDataGridViewTextBoxColumn.HeaderText = "Pause (Min)"
        Me.PauseDataGridViewTextBoxColumn.Name = "PauseDataGridViewTextBoxColumn"
        '
        'Start2
        '
        Me.Start2.DataPropertyName = "Start2"
        Me.Start2.HeaderText = "Start2 (Std)"
        Me.Start2.Name = "Start2"
        '
        'Ende2
        '
        Me.Ende2.DataPropertyName = "Ende2"
        Me.Ende2.HeaderText = "Ende2  (Std)"
        Me.Ende2.Name = "Ende2"
        '
        'Pause2
        '
        Me.Pause2.DataPropertyName = "Pause2"
        Me.Pause2.HeaderText = "Pause2  (Min)"
        Me.Pause2.Name = "Pause2"
        '
        'Art
        '
        Me.Art.DataPropertyName = "Art"
        Me.Art.HeaderText = "Art"
        Me.Art.Items.AddRange(New Object() {"AZ", "ZA", "KR", "UR"})
        Me.Art.Name = "Art"
        '
        'SollStundenDataGridViewTextBoxColumn
        '
        Me.SollStundenDataGridViewTextBoxColumn.DataPropertyName = "SollStunden"
        Me.SollStundenDataGridViewTextBoxColumn.HeaderText = "Soll Std"
        Me.SollStundenDataGridViewTextBoxColumn.Name = "SollStundenDataGridViewTextBoxColumn"
        '
        'IstStunden
        '
        Me.IstStunden.DataPropertyName = "IstStunden"
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Gray
        DataGridViewCellStyle1.Format = "N2"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.IstStunden.DefaultCellStyle = DataGridViewCellStyle1
        Me.IstStunden.HeaderText = "Ist Std"
        Me.IstStunden.Name = "IstStunden"
        '
        'Notiz
        '
        Me.Notiz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Notiz.DataPropertyName = "Notiz"
        Me.Notiz.HeaderText = "Notiz"
        Me.Notiz.Name = "Notiz"
        '
        'OfmitarbeiterarbeitszeitBindingSource
        '
        Me.OfmitarbeiterarbeitszeitBindingSource.DataMember = "ofmitarbeiter-arbeitszeit"
        Me.OfmitarbeiterarbeitszeitBindingSource.DataSource = Me.DsArbeitszeiterfassung
        '
        'DsArbeitszeiterfassung
        '
        Me.DsArbeitszeiterfassung.DataSetName = "dsArbeitszeiterfassung"
        Me.DsArbeitszeiterfassung.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'OfmitarbeiterTableAdapter1
        '
        Me.OfmitarbeiterTableAdapter1.ClearBeforeFill = True
        '
        'Ofmitarbeiter_arbeitszeitTableAdapter
        '
        Me.Ofmitarbeiter_arbeitszeitTableAdapter.ClearBeforeFill = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArbeitszeiterfassungToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 39)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStrip1.TabIndex = 95
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ArbeitszeiterfassungToolStripMenuItem
        '
        Me.ArbeitszeiterfassungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WochenplanToolStripMenuItem, Me.ImportierenToolStripMenuItem})
        Me.ArbeitszeiterfassungToolStripMenuItem.Name = "ArbeitszeiterfassungToolStripMenuItem"
        Me.ArbeitszeiterfassungToolStripMenuItem.Size = New System.Drawing.Size(125, 20)
        Me.ArbeitszeiterfassungToolStripMenuItem.Text = "Arbeitszeiterfassung"
        '
        'WochenplanToolStripMenuItem
        '
        Me.WochenplanToolStripMenuItem.Name = "WochenplanToolStripMenuItem"
        Me.WochenplanToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.WochenplanToolStripMenuItem.Text = "Wochenplan"
        '
        'ImportierenToolStripMenuItem
        '
        Me.ImportierenToolStripMenuItem.Name = "ImportierenToolStripMenuItem"
        Me.ImportierenToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ImportierenToolStripMenuItem.Text = "Importieren"
        '
        'Button1
        '
        Me.Button1.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.Button1.Location = New System.Drawing.Point(5, 509)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(198, 60)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "&Importieren"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'AZErfassung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.ClientSize = New System.Drawing.Size(1008, 761)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "AZErfassung"
        Me.Text = "Arbeitszeiterfassung, Vers. 2024.12.08"
        Me.Controls.SetChildIndex(Me.MenuStrip1, 0)
        Me.Controls.SetChildIndex(Me.SplitContainer1, 0)
        Me.Controls.SetChildIndex(Me.ButtonSchliessen, 0)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.dgvArbeitszeit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfmitarbeiterarbeitszeitBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsArbeitszeiterfassung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
