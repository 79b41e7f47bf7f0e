Namespace Data
    ''' <summary>
    ''' Defines the data and operations supported
    ''' by Information list views where individual 
    ''' properties must be displayed in a grid control
    ''' </summary>
    Public Interface IAgencyData

        Inherits Quarara.Core.Data.IDataProvider

        ''' <summary>
        ''' Returns a data reader containing a list
        ''' of information items
        ''' </summary>
        Function FetchInfoListForRegionCode(ByVal regionCode As String) As IDataReader
    End Interface
End Namespace
