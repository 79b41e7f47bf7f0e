Imports Quarara.FPAnalysis.Data
Imports Quarara.FPAnalysis.Data.AdoMSAccess

Namespace Global.Quarara.Core.Data

  ''' <summary>
  ''' The program's DAL factory: connection strings from the DAL information's presets plus the
  ''' chosen data-source path, and the Access data providers for the data interfaces.
  ''' </summary>
  <Serializable()>
  Public Class DalFactory
    Implements IDalFactory

    Private ReadOnly Information As IDalInformation

    Public Sub New(information As IDalInformation)
      Me.Information = information
    End Sub

    ''' <summary>
    ''' The database file; String.Empty when none is open.
    ''' </summary>
    Public Property DataSourcePath As String = String.Empty

    Public Function CreateConnectionStringBuilder() As System.Data.Common.DbConnectionStringBuilder Implements IDalFactory.CreateConnectionStringBuilder
      Dim builder As New System.Data.Common.DbConnectionStringBuilder()
      For Each preset In Information.ConnectionStringPropertyPresets
        builder(preset.Key) = preset.Value
      Next
      builder("Data Source") = DataSourcePath
      Return builder
    End Function

    Public Function CreateDataProvider(Of T As IDataProvider)(connectionString As String) As T Implements IDalFactory.CreateDataProvider
      Dim provider As IDataProvider
      Select Case GetType(T)
        Case GetType(IFPAReportData) : provider = New FPAReportData(connectionString)
        Case GetType(IRegionData) : provider = New RegionData(connectionString)
        Case GetType(IAgencyData) : provider = New AgencyData(connectionString)
        Case GetType(IReservationData) : provider = New ReservationData(connectionString)
        Case GetType(IReportPeriodData) : provider = New ReportPeriodData(connectionString)
        Case Else : Throw New NotSupportedException("No data provider for " & GetType(T).FullName)
      End Select
      Return DirectCast(provider, T)
    End Function

  End Class

End Namespace
