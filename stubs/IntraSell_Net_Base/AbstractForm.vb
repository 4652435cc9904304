' Stand-in for IntraSell_Net_Base.AbstractForm of the host program: the base of the program's forms.
Imports System.Drawing
Imports System.Windows.Forms

''' <summary>
''' A form with a close button at the lower right (event Verlassen) and a navigator at the top,
''' hidden until a form shows it, whose save button raises Save.
''' </summary>
Public Class AbstractForm
    Inherits Form

    Public Event Verlassen()
    Public Event Save(sender As Object, e As EventArgs)

    Protected WithEvents ButtonSchliessen As New Button With {.Name = "ButtonSchliessen", .Text = "Schliessen", .Anchor = AnchorStyles.Bottom Or AnchorStyles.Right}
    Protected ParentBindingNavigator As New BindingNavigator(True) With {.Name = "ParentBindingNavigator", .Dock = DockStyle.Top, .Visible = False}
    Protected WithEvents SaveItem As New ToolStripButton("Speichern") With {.Name = "bindingNavigatorSaveItem"}
    Public ds As DataSet

    Public Sub New()
        ParentBindingNavigator.Items.Add(SaveItem)
        Controls.Add(ButtonSchliessen)
        Controls.Add(ParentBindingNavigator)
    End Sub

    ''' <summary>Puts the close button at the lower right of the form as the derived designer sized it.</summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        ButtonSchliessen.Location = New Point(ClientSize.Width - ButtonSchliessen.Width - 12, ClientSize.Height - ButtonSchliessen.Height - 12)
        MyBase.OnLoad(e)
    End Sub

    Private Sub ButtonSchliessen_Click(sender As Object, e As EventArgs) Handles ButtonSchliessen.Click
        RaiseEvent Verlassen()
    End Sub

    Private Sub SaveItem_Click(sender As Object, e As EventArgs) Handles SaveItem.Click
        RaiseEvent Save(sender, e)
    End Sub

End Class
