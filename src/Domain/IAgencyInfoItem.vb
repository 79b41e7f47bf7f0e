' Declares an agency item with a Guid id, code, name and the region code it belongs to.
Namespace Domain

    Public Interface IAgencyInfoItem

        Property Id As Guid
        Property RegionCode As String
        Property Code As String
        Property Name As String

    End Interface

End Namespace
