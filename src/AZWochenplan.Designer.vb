<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AZWochenplan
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
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DsArbeitszeiterfassung = New TorraRa.dsArbeitszeiterfassung()
        Me.OfmitarbeiterwochenplanBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Ofmitarbeiter_wochenplanTableAdapter = New TorraRa.dsArbeitszeiterfassungTableAdapters.ofmitarbeiter_wochenplanTableAdapter()
        Me.IdDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MitarbeiterIdnrDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.WochentagDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.StartDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EndeDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PauseDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Start2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ende2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Pause2DataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ArtDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SollStundenDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ErfasstAmDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.NotizDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DsArbeitszeiterfassung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OfmitarbeiterwochenplanBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.IdDataGridViewTextBoxColumn, Me.MitarbeiterIdnrDataGridViewTextBoxColumn, Me.WochentagDataGridViewTextBoxColumn, Me.StartDataGridViewTextBoxColumn, Me.EndeDataGridViewTextBoxColumn, Me.PauseDataGridViewTextBoxColumn, Me.Start2DataGridViewTextBoxColumn, Me.Ende2DataGridViewTextBoxColumn, Me.Pause2DataGridViewTextBoxColumn, Me.ArtDataGridViewTextBoxColumn, Me.SollStundenDataGridViewTextBoxColumn, Me.ErfasstAmDataGridViewTextBoxColumn, Me.NotizDataGridViewTextBoxColumn})
        Me.DataGridView1.DataSource = Me.OfmitarbeiterwochenplanBindingSource
        Me.DataGridView1.Location = New System.Drawing.Point(7, 38)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(972, 400)
        Me.DataGridView1.TabIndex = 0
        '
        'DsArbeitszeiterfassung
        '
        Me.DsArbeitszeiterfassung.DataSetName = "dsArbeitszeiterfassung"
        Me.DsArbeitszeiterfassung.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'OfmitarbeiterwochenplanBindingSource
        '
        Me.OfmitarbeiterwochenplanBindingSource.DataMember = "ofmitarbeiter-wochenplan"
        Me.OfmitarbeiterwochenplanBindingSource.DataSource = Me.DsArbeitszeiterfassung
        '
        'Ofmitarbeiter_wochenplanTableAdapter
        '
        Me.Ofmitarbeiter_wochenplanTableAdapter.ClearBeforeFill = True
        '
        'IdDataGridViewTextBoxColumn
        '
        Me.IdDataGridViewTextBoxColumn.DataPropertyName = "Id"
        Me.IdDataGridViewTextBoxColumn.HeaderText = "Id"
        Me.IdDataGridViewTextBoxColumn.Name = "IdDataGridViewTextBoxColumn"
        '
        'MitarbeiterIdnrDataGridViewTextBoxColumn
        '
        Me.MitarbeiterIdnrDataGridViewTextBoxColumn.DataPropertyName = "MitarbeiterIdnr"
        Me.MitarbeiterIdnrDataGridViewTextBoxColumn.HeaderText = "MitarbeiterIdnr"
        Me.MitarbeiterIdnrDataGridViewTextBoxColumn.Name = "MitarbeiterIdnrDataGridViewTextBoxColumn"
        '
        'WochentagDataGridViewTextBoxColumn
        '
        Me.WochentagDataGridViewTextBoxColumn.DataPropertyName = "Wochentag"
        Me.WochentagDataGridViewTextBoxColumn.HeaderText = "Wochentag"
        Me.WochentagDataGridViewTextBoxColumn.Name = "WochentagDataGridViewTextBoxColumn"
        '
        'StartDataGridViewTextBoxColumn
        '
        Me.StartDataGridViewTextBoxColumn.DataPropertyName = "Start"
        Me.StartDataGridViewTextBoxColumn.HeaderText = "Start"
        Me.StartDataGridViewTextBoxColumn.Name = "StartDataGridViewTextBoxColumn"
        '
        'EndeDataGridViewTextBoxColumn
        '
        Me.EndeDataGridViewTextBoxColumn.DataPropertyName = "Ende"
        Me.EndeDataGridViewTextBoxColumn.HeaderText = "Ende"
        Me.EndeDataGridViewTextBoxColumn.Name = "EndeDataGridViewTextBoxColumn"
        '
        'PauseDataGridViewTextBoxColumn
        '
        Me.PauseDataGridViewTextBoxColumn.DataPropertyName = "Pause"
        Me.PauseDataGridViewTextBoxColumn.HeaderText = "Pause"
        Me.PauseDataGridViewTextBoxColumn.Name = "PauseDataGridViewTextBoxColumn"
        '
        'Start2DataGridViewTextBoxColumn
        '
        Me.Start2DataGridViewTextBoxColumn.DataPropertyName = "Start2"
        Me.Start2DataGridViewTextBoxColumn.HeaderText = "Start2"
        Me.Start2DataGridViewTextBoxColumn.Name = "Start2DataGridViewTextBoxColumn"
        '
        'Ende2DataGridViewTextBoxColumn
        '
        Me.Ende2DataGridViewTextBoxColumn.DataPropertyName = "Ende2"
        Me.Ende2DataGridViewTextBoxColumn.HeaderText = "Ende2"
        Me.Ende2DataGridViewTextBoxColumn.Name = "Ende2DataGridViewTextBoxColumn"
        '
        'Pause2DataGridViewTextBoxColumn
        '
        Me.Pause2DataGridViewTextBoxColumn.DataPropertyName = "Pause2"
        Me.Pause2DataGridViewTextBoxColumn.HeaderText = "Pause2"
        Me.Pause2DataGridViewTextBoxColumn.Name = "Pause2DataGridViewTextBoxColumn"
        '
        'ArtDataGridViewTextBoxColumn
        '
        Me.ArtDataGridViewTextBoxColumn.DataPropertyName = "Art"
        Me.ArtDataGridViewTextBoxColumn.HeaderText = "Art"
        Me.ArtDataGridViewTextBoxColumn.Name = "ArtDataGridViewTextBoxColumn"
        '
        'SollStundenDataGridViewTextBoxColumn
        '
        Me.SollStundenDataGridViewTextBoxColumn.DataPropertyName = "SollStunden"
        Me.SollStundenDataGridViewTextBoxColumn.HeaderText = "SollStunden"
        Me.SollStundenDataGridViewTextBoxColumn.Name = "SollStundenDataGridViewTextBoxColumn"
        '
        'ErfasstAmDataGridViewTextBoxColumn
        '
        Me.ErfasstAmDataGridViewTextBoxColumn.DataPropertyName = "ErfasstAm"
        Me.ErfasstAmDataGridViewTextBoxColumn.HeaderText = "ErfasstAm"
        Me.ErfasstAmDataGridViewTextBoxColumn.Name = "ErfasstAmDataGridViewTextBoxColumn"
        '
        'NotizDataGridViewTextBoxColumn
        '
        Me.NotizDataGridViewTextBoxColumn.DataPropertyName = "Notiz"
        Me.NotizDataGridViewTextBoxColumn.HeaderText = "Notiz"
        Me.NotizDataGridViewTextBoxColumn.Name = "NotizDataGridViewTextBoxColumn"
        '
        'AZWochenplan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(991, 450)
        Me.Controls.Add(Me.DataGridView1)
        Me.Name = "AZWochenplan"
        Me.Text = "AZWochenplan"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DsArbeitszeiterfassung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OfmitarbeiterwochenplanBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents DsArbeitszeiterfassung As TorraRa.dsArbeitszeiterfassung
    Friend WithEvents OfmitarbeiterwochenplanBindingSource As BindingSource
    Friend WithEvents Ofmitarbeiter_wochenplanTableAdapter As TorraRa.dsArbeitszeiterfassungTableAdapters.ofmitarbeiter_wochenplanTableAdapter
    Friend WithEvents IdDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents MitarbeiterIdnrDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents WochentagDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents StartDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents EndeDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents PauseDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Start2DataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Ende2DataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents Pause2DataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ArtDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents SollStundenDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents ErfasstAmDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
    Friend WithEvents NotizDataGridViewTextBoxColumn As DataGridViewTextBoxColumn
End Class
