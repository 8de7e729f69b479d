Namespace My

    Partial Friend NotInheritable Class MySettings

        ''' <summary>
        ''' Mono's settings provider writes a collection only after it was set, not after it was
        ''' changed in place (Clear, AddRange), so the scale lists are set again before saving.
        ''' </summary>
        Public Overrides Sub Save()
            For Each name As String In {"ScaleList", "ComPortList", "AddressList", "ProgramList", "ExpansionList"}
                Me(name) = Me(name)
            Next
            MyBase.Save()
        End Sub

    End Class

End Namespace
