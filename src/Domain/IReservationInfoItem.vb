' Declares a reservation item with a Guid id, code, name and agency code.
Namespace Domain

    Public Interface IReservationInfoItem

        Property Id As Guid
        Property AgencyCode As String

        Property Code As String
        Property Name As String

    End Interface

End Namespace
