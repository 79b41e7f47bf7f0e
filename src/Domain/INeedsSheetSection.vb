' Declares a needs sheet: its ids, read-only detail rows and justifications, and a way to supply
' the data-access factory.
Imports Quarara.Core.Data

Namespace Domain

    Public Interface INeedsSheetSection

        Property Id As Integer
        Property ReportID As Integer

        ReadOnly Property NeedsSheetDetails As NeedsSheetSectionDetails
        ReadOnly Property SectionJustifications As Justifications

        Sub SetDalFactory(ByVal dalFactory As IDalFactory)

    End Interface

End Namespace
