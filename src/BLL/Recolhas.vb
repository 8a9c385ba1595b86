Namespace BLL

    Public Class Recolhas

        ''' <summary>
        ''' The numbers of the client's pickups dated from one day to another, both included.
        ''' </summary>
        Public Shared Function Lista(ByVal codigo As String, ByVal deData As Date, ByVal ateData As Date) As List(Of Integer)
            Return BD.Tabela("SELECT id FROM recolhas WHERE cliente = @p0 AND data BETWEEN @p1::date AND @p2::date ORDER BY data", codigo, deData, ateData).
                AsEnumerable.Select(Function(r) CInt(r("id"))).ToList
        End Function

    End Class

End Namespace
