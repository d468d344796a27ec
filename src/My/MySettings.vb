Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Monos Settings-Provider schreibt jede in dieser Sitzung nicht zugewiesene Einstellung leer
        ''' in user.config. Darum bekommt vor dem Speichern jede Einstellung ihren Wert noch einmal.
        ''' </summary>
        Public Overrides Sub Save()
            For Each value As Global.System.Configuration.SettingsPropertyValue In Me.PropertyValues
                value.PropertyValue = value.PropertyValue
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
