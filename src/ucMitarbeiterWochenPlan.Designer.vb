<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMitarbeiterWochenPlan
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.UcWochenTag1 = New TorraRa.ucWochenTag()
        Me.UcWochenTag2 = New TorraRa.ucWochenTag()
        Me.UcWochenTag3 = New TorraRa.ucWochenTag()
        Me.UcWochenTag4 = New TorraRa.ucWochenTag()
        Me.UcWochenTag5 = New TorraRa.ucWochenTag()
        Me.UcWochenTag6 = New TorraRa.ucWochenTag()
        Me.UcWochenTag7 = New TorraRa.ucWochenTag()
        Me.lblMitarbeiterName = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.Controls.Add(Me.UcWochenTag1, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UcWochenTag2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UcWochenTag3, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UcWochenTag4, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UcWochenTag5, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UcWochenTag6, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.UcWochenTag7, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblMitarbeiterName, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1024, 37)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'UcWochenTag1
        '
        Me.UcWochenTag1.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcWochenTag1.Location = New System.Drawing.Point(131, 3)
        Me.UcWochenTag1.MitarbeiterIDNR = 0
        Me.UcWochenTag1.Name = "UcWochenTag1"
        Me.UcWochenTag1.Size = New System.Drawing.Size(122, 31)
        Me.UcWochenTag1.TabIndex = 0
        Me.UcWochenTag1.Wochentag = 0
        '
        'UcWochenTag2
        '
        Me.UcWochenTag2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcWochenTag2.Location = New System.Drawing.Point(259, 3)
        Me.UcWochenTag2.MitarbeiterIDNR = 0
        Me.UcWochenTag2.Name = "UcWochenTag2"
        Me.UcWochenTag2.Size = New System.Drawing.Size(122, 31)
        Me.UcWochenTag2.TabIndex = 1
        Me.UcWochenTag2.Wochentag = 0
        '
        'UcWochenTag3
        '
        Me.UcWochenTag3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcWochenTag3.Location = New System.Drawing.Point(387, 3)
        Me.UcWochenTag3.MitarbeiterIDNR = 0
        Me.UcWochenTag3.Name = "UcWochenTag3"
        Me.UcWochenTag3.Size = New System.Drawing.Size(122, 31)
        Me.UcWochenTag3.TabIndex = 2
        Me.UcWochenTag3.Wochentag = 0
        '
        'UcWochenTag4
        '
        Me.UcWochenTag4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcWochenTag4.Location = New System.Drawing.Point(515, 3)
        Me.UcWochenTag4.MitarbeiterIDNR = 0
        Me.UcWochenTag4.Name = "UcWochenTag4"
        Me.UcWochenTag4.Size = New System.Drawing.Size(122, 31)
        Me.UcWochenTag4.TabIndex = 3
        Me.UcWochenTag4.Wochentag = 0
        '
        'UcWochenTag5
        '
        Me.UcWochenTag5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcWochenTag5.Location = New System.Drawing.Point(643, 3)
        Me.UcWochenTag5.MitarbeiterIDNR = 0
        Me.UcWochenTag5.Name = "UcWochenTag5"
        Me.UcWochenTag5.Size = New System.Drawing.Size(122, 31)
        Me.UcWochenTag5.TabIndex = 4
        Me.UcWochenTag5.Wochentag = 0
        '
        'UcWochenTag6
        '
        Me.UcWochenTag6.BackColor = System.Drawing.Color.DarkGray
        Me.UcWochenTag6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcWochenTag6.Location = New System.Drawing.Point(771, 3)
        Me.UcWochenTag6.MitarbeiterIDNR = 0
        Me.UcWochenTag6.Name = "UcWochenTag6"
        Me.UcWochenTag6.Size = New System.Drawing.Size(122, 31)
        Me.UcWochenTag6.TabIndex = 5
        Me.UcWochenTag6.Wochentag = 0
        '
        'UcWochenTag7
        '
        Me.UcWochenTag7.BackColor = System.Drawing.Color.DarkGray
        Me.UcWochenTag7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcWochenTag7.Location = New System.Drawing.Point(899, 3)
        Me.UcWochenTag7.MitarbeiterIDNR = 0
        Me.UcWochenTag7.Name = "UcWochenTag7"
        Me.UcWochenTag7.Size = New System.Drawing.Size(122, 31)
        Me.UcWochenTag7.TabIndex = 6
        Me.UcWochenTag7.Wochentag = 0
        '
        'lblMitarbeiterName
        '
        Me.lblMitarbeiterName.AutoSize = True
        Me.lblMitarbeiterName.Location = New System.Drawing.Point(3, 0)
        Me.lblMitarbeiterName.Name = "lblMitarbeiterName"
        Me.lblMitarbeiterName.Size = New System.Drawing.Size(104, 13)
        Me.lblMitarbeiterName.TabIndex = 7
        Me.lblMitarbeiterName.Text = "Nachname Vorname"
        '
        'ucMitarbeiterWochenPlan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "ucMitarbeiterWochenPlan"
        Me.Size = New System.Drawing.Size(1024, 37)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents UcWochenTag1 As ucWochenTag
    Friend WithEvents UcWochenTag2 As ucWochenTag
    Friend WithEvents UcWochenTag3 As ucWochenTag
    Friend WithEvents UcWochenTag4 As ucWochenTag
    Friend WithEvents UcWochenTag5 As ucWochenTag
    Friend WithEvents UcWochenTag6 As ucWochenTag
    Friend WithEvents UcWochenTag7 As ucWochenTag
    Friend WithEvents lblMitarbeiterName As Label
End Class
