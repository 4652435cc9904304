<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucWochenTag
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
        Me.txtStart = New System.Windows.Forms.TextBox()
        Me.txtEnde = New System.Windows.Forms.TextBox()
        Me.txtPause = New System.Windows.Forms.TextBox()
        Me.txtPause2 = New System.Windows.Forms.TextBox()
        Me.txtEnde2 = New System.Windows.Forms.TextBox()
        Me.txtStart2 = New System.Windows.Forms.TextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtStart
        '
        Me.txtStart.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStart.Location = New System.Drawing.Point(1, 1)
        Me.txtStart.Margin = New System.Windows.Forms.Padding(1)
        Me.txtStart.Name = "txtStart"
        Me.txtStart.Size = New System.Drawing.Size(53, 13)
        Me.txtStart.TabIndex = 0
        '
        'txtEnde
        '
        Me.txtEnde.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEnde.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEnde.Location = New System.Drawing.Point(56, 1)
        Me.txtEnde.Margin = New System.Windows.Forms.Padding(1)
        Me.txtEnde.Name = "txtEnde"
        Me.txtEnde.Size = New System.Drawing.Size(53, 13)
        Me.txtEnde.TabIndex = 1
        '
        'txtPause
        '
        Me.txtPause.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPause.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPause.Location = New System.Drawing.Point(111, 1)
        Me.txtPause.Margin = New System.Windows.Forms.Padding(1)
        Me.txtPause.Name = "txtPause"
        Me.txtPause.Size = New System.Drawing.Size(18, 13)
        Me.txtPause.TabIndex = 2
        '
        'txtPause2
        '
        Me.txtPause2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPause2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPause2.Location = New System.Drawing.Point(111, 17)
        Me.txtPause2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtPause2.Name = "txtPause2"
        Me.txtPause2.Size = New System.Drawing.Size(18, 13)
        Me.txtPause2.TabIndex = 5
        '
        'txtEnde2
        '
        Me.txtEnde2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEnde2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtEnde2.Location = New System.Drawing.Point(56, 17)
        Me.txtEnde2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtEnde2.Name = "txtEnde2"
        Me.txtEnde2.Size = New System.Drawing.Size(53, 13)
        Me.txtEnde2.TabIndex = 4
        '
        'txtStart2
        '
        Me.txtStart2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStart2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStart2.Location = New System.Drawing.Point(1, 17)
        Me.txtStart2.Margin = New System.Windows.Forms.Padding(1)
        Me.txtStart2.Name = "txtStart2"
        Me.txtStart2.Size = New System.Drawing.Size(53, 13)
        Me.txtStart2.TabIndex = 3
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.txtStart, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPause2, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtStart2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtPause, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEnde2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtEnde, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(130, 33)
        Me.TableLayoutPanel1.TabIndex = 6
        '
        'ucWochenTag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "ucWochenTag"
        Me.Size = New System.Drawing.Size(130, 34)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents txtStart As TextBox
    Friend WithEvents txtEnde As TextBox
    Friend WithEvents txtPause As TextBox
    Friend WithEvents txtPause2 As TextBox
    Friend WithEvents txtEnde2 As TextBox
    Friend WithEvents txtStart2 As TextBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
End Class
