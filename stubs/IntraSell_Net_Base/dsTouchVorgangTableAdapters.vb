' Stand-in for IntraSell_Net_Base.dsTouchVorgangTableAdapters of the host program: only what a designer sets.
Namespace dsTouchVorgangTableAdapters

    Public Class ofmitarbeiterTableAdapter
        Inherits ComponentModel.Component

        Public Property ClearBeforeFill As Boolean = True

    End Class

End Namespace
