' Declares a region item with a Guid id, code and name.
Namespace Domain

    Public Interface IRegionInfoItem

        Property Id As Guid
        Property Code As String
        Property Name As String

    End Interface

End Namespace
