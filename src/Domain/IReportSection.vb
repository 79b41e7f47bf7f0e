' Declares a section tied to a report id, with a read-only section type.
Namespace Domain

    Public Interface IReportSection

        Property ReportId As Integer

        ReadOnly Property SectionType As ReportSectionType

    End Interface

End Namespace
