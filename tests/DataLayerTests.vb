Imports Quarara.Core.Data
Imports Quarara.FPAnalysis.Data

Public Class DataLayerTests

  Private ReadOnly File As String = TestDatabase.Create()
  Private ReadOnly Dal As DalFactory = TestDatabase.Factory(File)

  Private Function Provider(Of T As IDataProvider)() As T
    Return Dal.CreateDataProvider(Of T)(Dal.CreateConnectionStringBuilder.ConnectionString)
  End Function

  Private Shared Function Column(reader As IDataReader, name As String) As List(Of String)
    Dim values As New List(Of String)
    While reader.Read()
      values.Add(Convert.ToString(reader(name)))
    End While
    reader.Close()
    Return values
  End Function

  <Fact>
  Public Sub RegionProviderListsRegions()
    Using data = Provider(Of IRegionData)()
      Assert.Equal({"Northwest", "Southwest"}, Column(data.FetchInfoList(), "Name"))
    End Using
  End Sub

  <Fact>
  Public Sub AgencyProviderListsTheRegionsAgencies()
    Using data = Provider(Of IAgencyData)()
      Assert.Equal({"A11", "A10"}, Column(data.FetchInfoListForRegionCode("NW"), "Code"))
    End Using
  End Sub

  <Fact>
  Public Sub ReservationProviderListsTheAgencysReservations()
    Using data = Provider(Of IReservationData)()
      Assert.Equal({"Bear Creek", "Cedar River"}, Column(data.FetchInfoListForAgencyCode("A10"), "Name"))
    End Using
  End Sub

  <Fact>
  Public Sub ReportPeriodProviderListsYearsInOrder()
    Using data = Provider(Of IReportPeriodData)()
      Assert.Equal({"2023", "2024"}, Column(data.FetchInfoList(), "ReportYear"))
    End Using
  End Sub

  <Fact>
  Public Sub ReportProviderFindsTheReportOfAReservationAndPeriod()
    Using data = Provider(Of IFPAReportData)()
      Assert.Equal({"2"}, Column(data.FetchForReservationCodeAndPeriod("R101", 2), "Id"))
      Assert.Empty(Column(data.FetchForReservationCodeAndPeriod("R102", 2), "Id"))
    End Using
  End Sub

  <Fact>
  Public Sub SectionUpdateChangesOnlyTheNamedRow()
    Dim args As New Dictionary(Of String, Object)
    Using data = Provider(Of IFPAReportData)()
      Using reader = data.FetchAllocationsSectionForReportId(1)
        reader.Read()
        For i = 0 To reader.FieldCount - 1
          args(reader.GetName(i)) = reader.GetValue(i)
        Next
      End Using
      args("Id") = 21
      args("ESA") = 4242
      data.UpdateAllocationsSection(args)
    End Using
    Assert.Equal(4242L, TestDatabase.Scalar(File, "SELECT ESA FROM AllocationsSections WHERE Id = 21"))
    Assert.Equal(1L, TestDatabase.Scalar(File, "SELECT COUNT(*) FROM AllocationsSections WHERE ESA = 4242"))
  End Sub

  <Fact>
  Public Sub JustificationsAreCreatedUpdatedAndDeletedByTheirId()
    Dim id = Guid.NewGuid()
    Dim args As New Dictionary(Of String, Object) From {
      {"Id", id}, {"ReportID", 1}, {"ReportSectionID", 4}, {"Item", "Crew"}, {"Comment", "New"}}
    Using data = Provider(Of IFPAReportData)()
      data.CreateJustification(args)
      Assert.Equal({"Crew"}, Column(data.FetchJustificationsForReportIdAndSectionTypeId(1, 4), "Item"))
      args("Comment") = "Changed"
      data.UpdateJustification(args)
      Assert.Equal({"Changed"}, Column(data.FetchJustificationsForReportIdAndSectionTypeId(1, 4), "Comment"))
      data.DeleteJustification(id)
      Assert.Empty(Column(data.FetchJustificationsForReportIdAndSectionTypeId(1, 4), "Item"))
    End Using
    Assert.Equal(3L, TestDatabase.Scalar(File, "SELECT COUNT(*) FROM Justifications"))
  End Sub

  <Fact>
  Public Sub MissingOrNonDatabaseFilesFailToConnect()
    Dim text = Path.GetTempFileName()
    IO.File.WriteAllText(text, "not a database")
    For Each bad In {Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".db"), text}
      Dim factory = TestDatabase.Factory(bad)
      Using data = factory.CreateDataProvider(Of IRegionData)(factory.CreateConnectionStringBuilder.ConnectionString)
        Assert.ThrowsAny(Of Exception)(Function() data.FetchInfoList())
      End Using
    Next
  End Sub

End Class
