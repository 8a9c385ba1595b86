Namespace Classes

    ''' <summary>
    ''' A country code and its name, as bllPaises.Lista reads them.
    ''' </summary>
    Public Class clsPaises
        Public Property Pais As String
        Public Property Nome As String
    End Class

    ''' <summary>
    ''' A state code and its name within one country, filled by bllPaises.Estados.
    ''' </summary>
    Public Class PaisEstado
        Public Property Estado As String
        Public Property Nome As String
    End Class

End Namespace
