<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AZImportieren
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AZImportieren))
        Me.DataGridViewWebOrderZeiten = New System.Windows.Forms.DataGridView()
        Me.ButtonDatenImportieren = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonDatenholen = New System.Windows.Forms.Button()
        Me.TextBoxJahr = New System.Windows.Forms.TextBox()
        Me.TextBoxMonat = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelMandant = New System.Windows.Forms.Label()
        CType(Me.DataGridViewWebOrderZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewWebOrderZeiten
        '
        Me.DataGridViewWebOrderZeiten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewWebOrderZeiten.Location = New System.Drawing.Point(5, 110)
        Me.DataGridViewWebOrderZeiten.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.DataGridViewWebOrderZeiten.Name = "DataGridViewWebOrderZeiten"
        Me.DataGridViewWebOrderZeiten.Size = New System.Drawing.Size(685, 347)
        Me.DataGridViewWebOrderZeiten.TabIndex = 0
        '
        'ButtonDatenImportieren
        '
        Me.ButtonDatenImportieren.Location = New System.Drawing.Point(358, 469)
        Me.ButtonDatenImportieren.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButtonDatenImportieren.Name = "ButtonDatenImportieren"
        Me.ButtonDatenImportieren.Size = New System.Drawing.Size(332, 69)
        Me.ButtonDatenImportieren.TabIndex = 1
        Me.ButtonDatenImportieren.Text = "AZ Daten Importieren"
        Me.ButtonDatenImportieren.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(252, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "AZ Datenkorb Auswählen für Mandant:"
        '
        'ButtonDatenholen
        '
        Me.ButtonDatenholen.Location = New System.Drawing.Point(358, 45)
        Me.ButtonDatenholen.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ButtonDatenholen.Name = "ButtonDatenholen"
        Me.ButtonDatenholen.Size = New System.Drawing.Size(332, 56)
        Me.ButtonDatenholen.TabIndex = 5
        Me.ButtonDatenholen.Text = "AZ Daten Holen"
        Me.ButtonDatenholen.UseVisualStyleBackColor = True
        '
        'TextBoxJahr
        '
        Me.TextBoxJahr.Location = New System.Drawing.Point(17, 77)
        Me.TextBoxJahr.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBoxJahr.Name = "TextBoxJahr"
        Me.TextBoxJahr.Size = New System.Drawing.Size(132, 23)
        Me.TextBoxJahr.TabIndex = 6
        Me.TextBoxJahr.Text = "2025"
        '
        'TextBoxMonat
        '
        Me.TextBoxMonat.Location = New System.Drawing.Point(184, 77)
        Me.TextBoxMonat.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBoxMonat.Name = "TextBoxMonat"
        Me.TextBoxMonat.Size = New System.Drawing.Size(132, 23)
        Me.TextBoxMonat.TabIndex = 7
        Me.TextBoxMonat.Text = "01"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 45)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Jahr"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(180, 45)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(47, 17)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Monat"
        '
        'LabelMandant
        '
        Me.LabelMandant.AutoSize = True
        Me.LabelMandant.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMandant.Location = New System.Drawing.Point(273, 3)
        Me.LabelMandant.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelMandant.Name = "LabelMandant"
        Me.LabelMandant.Size = New System.Drawing.Size(95, 24)
        Me.LabelMandant.TabIndex = 10
        Me.LabelMandant.Text = "Ihre Firma"
        '
        'AZImportieren
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 553)
        Me.Controls.Add(Me.LabelMandant)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxMonat)
        Me.Controls.Add(Me.TextBoxJahr)
        Me.Controls.Add(Me.ButtonDatenholen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonDatenImportieren)
        Me.Controls.Add(Me.DataGridViewWebOrderZeiten)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "AZImportieren"
        Me.Text = "AZ Importieren"
        CType(Me.DataGridViewWebOrderZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DataGridViewWebOrderZeiten As DataGridView
    Friend WithEvents ButtonDatenImportieren As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonDatenholen As Button
    Friend WithEvents TextBoxJahr As TextBox
    Friend WithEvents TextBoxMonat As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents LabelMandant As Label
End Class
