' Stand-in for IntraSell_DLL.ModuleCommons of the host program: the program's folder and combo fills.
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient

Public Module ModuleCommons

    ''' <summary>The program's folder; ClassDBUpgrade finds the SQL folder below it.</summary>
    Public appPath As String

    ''' <summary>Fills the combo with the query's rows and leaves it with no selection; valueMember, where given, makes SelectedValue.</summary>
    Public Sub FillComboBox(combo As ComboBox, sql As String, displayMember As String, valueMember As String)
        Dim table As New DataTable
        Using adapter As New MySqlDataAdapter(sql, CurrentDB)
            adapter.Fill(table)
        End Using
        combo.DisplayMember = displayMember
        combo.DataSource = table
        combo.SelectedIndex = -1
        If valueMember IsNot Nothing Then combo.ValueMember = valueMember
    End Sub

End Module
