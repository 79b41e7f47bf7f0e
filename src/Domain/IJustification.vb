Imports Quarara.Core.Data

Namespace Domain
    ''' <summary>
    ''' Exposes the members needed to update a specific justification.
    ''' </summary>
    Public Interface IJustification
        Property Id As Guid
        Property ReportID As Integer
        ''' <summary>
        ''' Held here as ReportSectionType, while the data layer filters by an integer
        ''' sectionTypeId.
        ''' </summary>
        Property ReportSectionID As ReportSectionType
        Property Item As String
        Property Comment As String

        Sub SetDalFactory(ByVal dalFactory As IDalFactory)
    End Interface
End Namespace
