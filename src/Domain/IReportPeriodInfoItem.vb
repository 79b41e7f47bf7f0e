' Declares a report period with an integer id, an Int16 year and a due date.
Namespace Domain

    Public Interface IReportPeriodInfoItem

        Property Id As Integer
        Property ReportYear As Int16
        Property DueDate As DateTime

    End Interface

End Namespace
