Namespace Classes

    ''' <summary>
    ''' The signed-in client built by bllUtilizadores.Login. Username holds the client's codigo.
    ''' </summary>
    Public Class clsUtilizadores
        Public Property Username As String
        Public Property Nome As String
        Public Property Contacto As String
        Public Property Telefone As String
        Public Property Morada As String
        Public Property Codigo_Postal As String
        Public Property Localidade As String
        Public Property Pais As String
        Public Property Email As String
        Public Property AgendamentoRecolha As Boolean
        ''' <summary>
        ''' The list is created with each object, so callers can Add to it at once, as Login does.
        ''' </summary>
        Public Property ContasTerceiros As New List(Of clsContaTerceiros)
    End Class

    ''' <summary>
    ''' One third-party account of a client. PaisNome is the country's name, taken from the paises
    ''' table.
    ''' </summary>
    Public Class clsContaTerceiros
        Public Property Conta As String
        Public Property CodigoPostal As String
        Public Property Pais As String
        Public Property PaisNome As String
    End Class

End Namespace
