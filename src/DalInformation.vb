' Describes the data access setup for an OLE DB connection: a dictionary of connection-string
' presets naming the Jet provider and a Data Source key, plus the OleDb provider invariant name.
Imports System.ComponentModel
Imports Quarara.Core.Data

<Serializable()>
Public Class DalInformation
  Implements Quarara.Core.Data.IDalInformation

  ''' <summary>
  ''' The property returns this dictionary by reference, so callers can fill in or change entries in
  ''' place.
  ''' </summary>
  Private Presets As New System.Collections.Generic.Dictionary(Of String, String)()

  Public Sub New()
    MyBase.New()
    Me.Presets.Add("Provider", "Microsoft.Jet.OLEDB.4.0")
    Me.Presets.Add("Data Source", "")
  End Sub

  Public ReadOnly Property ConnectionStringPropertyPresets As System.Collections.Generic.Dictionary(Of String, String) Implements IDalInformation.ConnectionStringPropertyPresets
    Get
      Return Me.Presets
    End Get
  End Property

  Public ReadOnly Property DotNetInvariantName As String = "System.Data.OleDb" Implements IDalInformation.DotNetInvariantName

End Class
