Namespace Global.Quarara.Core.Data

    ''' <summary>
    ''' Describes a data access layer: its connection-string presets and ADO.NET provider.
    ''' </summary>
    Public Interface IDalInformation

        ReadOnly Property ConnectionStringPropertyPresets As Dictionary(Of String, String)

        ReadOnly Property DotNetInvariantName As String

    End Interface

End Namespace
