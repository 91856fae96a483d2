Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes an empty value for every setting that still holds its
        ''' default, which reads back as an empty text or False: each setting is set to its own value
        ''' before it is saved, so that its value is written.
        ''' </summary>
        Public Overrides Sub Save()
            For Each lProperty As Global.System.Configuration.SettingsProperty In Properties
                Me(lProperty.Name) = Me(lProperty.Name)
            Next
            MyBase.Save()
        End Sub

    End Class

End Namespace
