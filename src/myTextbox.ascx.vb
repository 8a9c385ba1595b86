Imports System.Globalization

Partial Class UserControls_myTextbox
    Inherits System.Web.UI.UserControl

    Private Function Valor_Decimal(ByVal valor As Integer) As Decimal
        Return CDec(valor)
    End Function
    Public Property Text() As String
        Get
            Dim dec As Decimal = 0D
            ' Joins the integer box and the decimal box with the current culture's currency
            ' decimal separator. If that fails to parse, the result is "0". For example, "12" and
            ' "5" in a comma culture become "12,5", which is 12.5.
            Decimal.TryParse(txtInteiro.Text & CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator & txtDecimal.Text, dec)
            Return dec.ToString
        End Get
        Set(ByVal value As String)
            ' Both comma and dot are turned into the culture's separator, so input with a
            ' thousands separator such as "1.234,5" ends up with two separators and fails to
            ' parse. When parsing fails, the boxes keep their previous contents.
            value = value.Replace(",", CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
            value = value.Replace(".", CultureInfo.CurrentCulture.NumberFormat.CurrencyDecimalSeparator)
            Dim dec As Decimal

            If Decimal.TryParse(value, dec) Then
                ' Fix truncates toward zero, and the sign is added separately so a negative value
                ' below one still shows its minus. For example, -0.5 gives "-0".
                txtInteiro.Text = If(dec < 0, "-", "") & Fix(Math.Abs(dec))
                ' Any comma is changed to a dot so the fractional digits can be found after the
                ' first dot. For example, -3.25 gives "-3.25", so the decimal box gets "25".
                txtDecimal.Text = dec.ToString("G").Replace(",", ".")
                ' A whole number has no separator, so the decimal box is cleared.
                If txtDecimal.Text.IndexOf(".") = -1 Then
                    txtDecimal.Text = ""
                Else
                    txtDecimal.Text = txtDecimal.Text.Substring(txtDecimal.Text.IndexOf(".") + 1)
                End If
            End If

        End Set
    End Property

    Public Property Tamanho() As Double
        Get
            ' Only the integer box's width is read and set. The decimal box is left as it is.
            Return txtInteiro.Width.Value
        End Get
        Set(ByVal value As Double)
            txtInteiro.Width = value
        End Set
    End Property


    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class
