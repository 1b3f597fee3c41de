' Common function-key panel of the shop system at the 800-wide screens' size (796x99); the base lays its keys out by width.
Public Class cntFkeyPanel86
    Inherits cntFkeyPanel.cntFkeyPanel

    Public Sub New()
        Me.Size = New Size(796, 99)
    End Sub

End Class
