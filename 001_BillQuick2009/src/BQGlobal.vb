''' <summary>
''' The program's number formats.
''' </summary>
Module BQGlobal

    ''' <summary>
    ''' The format of amounts: the regional currency with the decimal places of the global settings.
    ''' </summary>
    Public ReadOnly Property BQNumberFormatInfo() As Globalization.NumberFormatInfo
        Get
            BQNumberFormatInfo = CType(Globalization.CultureInfo.CurrentCulture.NumberFormat.Clone(), Globalization.NumberFormatInfo)
            BQNumberFormatInfo.CurrencyDecimalDigits = DecimalPlaces
        End Get
    End Property

End Module
