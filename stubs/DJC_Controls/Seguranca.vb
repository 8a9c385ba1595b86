' Stand-in for the Seguranca class of the maker's DJC_Controls library, which can't be had.
' Hash gives the named algorithm's hash ("SHA" is SHA-1) of the text's UTF-8 bytes, in hexadecimal.
Imports System.Security.Cryptography
Imports System.Text

Namespace DJC_Controls

    Public Class Seguranca

        Public Shared Function Hash(ByVal texto As String, ByVal algoritmo As String) As String
            Using alg As HashAlgorithm = HashAlgorithm.Create(algoritmo)
                Return BitConverter.ToString(alg.ComputeHash(Encoding.UTF8.GetBytes(texto))).Replace("-", "")
            End Using
        End Function

    End Class

End Namespace
