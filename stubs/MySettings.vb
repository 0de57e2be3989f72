' Stand-in for ApplicationSettingsBase.Save as My.Settings calls it when the program ends: Mono's
' Save writes each value that was not set since the start as an empty one, so the next start finds
' empty settings. Setting each of Properties to its own value first has Mono write them all.
Namespace My
    Partial Friend NotInheritable Class MySettings
        Public Overrides Sub Save()
            For Each p As Configuration.SettingsProperty In Properties
                Me(p.Name) = Me(p.Name)
            Next
            MyBase.Save()
        End Sub
    End Class
End Namespace
