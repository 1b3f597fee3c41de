' Common header panel of the shop system at the 800-wide screens' size (800x80); the base lays its labels out by size.
Public Class cntHeadPanel86
    Inherits cntHaedPanel.cntHeadPanel

    Public Sub New()
        Me.Size = New Size(800, 80)
    End Sub

End Class
