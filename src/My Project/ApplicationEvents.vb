Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Mono's DateTimePicker parses the Text it is given with the picker's display pattern (the long date, unless the
        ''' designer chose another), where Windows takes any date; the forms set Text to dates in the short form. The
        ''' long date pattern is therefore made the short one.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            UseShortDates()
        End Sub

        Friend Shared Sub UseShortDates()
            Dim culture = CType(Globalization.CultureInfo.CurrentCulture.Clone(), Globalization.CultureInfo)
            culture.DateTimeFormat.LongDatePattern = culture.DateTimeFormat.ShortDatePattern
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Sub
    End Class
End Namespace
