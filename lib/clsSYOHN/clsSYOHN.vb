' Product master (syohn) of the shop system: the products of an item number, for the grid.
Public Class mclsSYOHN
    Public mcnnMate As Npgsql.NpgsqlConnection
    Public mobjcommDB As clsCommDB.mclsCommDB

    Public mintKaisya As Integer
    Public mintMaker As Integer
    Public mstrHINBAN As String

    ''' <summary>
    ''' Fills the table with the item's products, in the columns that the grid binds; True when
    ''' there is at least one.
    ''' </summary>
    Public Function Fnc品番より代表商品(ByVal dtbSyohn As DataTable) As Boolean
        Dim dt As DataTable = fncSelect(mcnnMate, "SELECT cd AS ""ACD"", size AS ""ASIZE"", colo AS ""ACOLO"", itak AS ""AITAK"", dkin AS ""ADKIN"", genka AS ""AGENKA"", pres AS ""APRES"", ukin AS ""AUKIN"", ssdate AS ""ASSDATE"" FROM syohn WHERE kaisya = @p0 AND maker = @p1 AND hinban = @p2 ORDER BY cd", mintKaisya, mintMaker, mstrHINBAN)
        dtbSyohn.Merge(dt)
        ' The grid only lists the products: no new-row line, which Mono's grid would take the first refilled row for.
        dtbSyohn.DefaultView.AllowNew = False
        Return dt.Rows.Count > 0
    End Function
End Class
