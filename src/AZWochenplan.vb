''' <summary>
''' When loaded, fills the _ofmitarbeiter_wochenplan table of DsArbeitszeiterfassung through its
''' table adapter.
''' </summary>
Public Class AZWochenplan

    Private Sub AZWochenplan_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Ofmitarbeiter_wochenplanTableAdapter.Fill(Me.DsArbeitszeiterfassung._ofmitarbeiter_wochenplan)

    End Sub

End Class
