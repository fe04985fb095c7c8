' Stand-in for My.Computer.Registry, compiled in only off Windows. Mono's registry knows a hive
' only by its name in capitals, so GetValue writes the hive part of the key name that way and
' hands the call on to Microsoft.Win32.Registry.GetValue.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Registry As RegistryStandIn
            Get
                Return New RegistryStandIn
            End Get
        End Property
    End Class

    Friend Class RegistryStandIn
        Public Function GetValue(ByVal keyName As String, ByVal valueName As String, ByVal defaultValue As Object) As Object
            Dim hive_end As Integer = (keyName & "\").IndexOf("\")
            Return Microsoft.Win32.Registry.GetValue(keyName.Substring(0, hive_end).ToUpperInvariant() & keyName.Substring(hive_end), valueName, defaultValue)
        End Function
    End Class
End Namespace
