Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Selection for a BLL Retrieve call. The page passes it empty, so the current hospital is read.
    ''' </summary>
    Public Class Criteria
    End Class

    ''' <summary>
    ''' One hospital of the group; HospitalDecimal is the number of decimals every amount is shown with.
    ''' </summary>
    Public Class HospitalDto
        Public Property HospitalDecimal As Decimal
    End Class

    ''' <summary>
    ''' One room-rent category line of a room occupancy, with its discount, copay and tax rates.
    ''' </summary>
    Public Class RoomRentdetlDto
        Public Property rpcscheme As Object
        Public Property rdnamount As Object
        Public Property discountperc As Object
        Public Property coperc As Object
        Public Property Taxper As Object
        Public Property Taxsplitper As Object
        Public Property Taxonnet As Object
    End Class

    ''' <summary>
    ''' One line of a stay's package billing as the save hands it to IpDischargeBillBLL.
    ''' </summary>
    Public Class PatientPackageBillDto
        Public Property Billslno As String
        Public Property Occupby As String
        Public Property Pkcode As String
        Public Property Ipno As String
        Public Property OccupDate As Date
        Public Property ReleaseDate As Date?
        Public Property ReleaseType As String
        Public Property Transtype As String
        Public Property MultiHospitalCode As String
        Public Property Addrow As String
        Public Property Rmc_Split As String
        Public Property Itemcode As String
        Public Property Pkc_Status As String
        Public Property Billcnt As String
        Public Property Doctype As String
        Public Property Itcslno As String
        Public Property Itcdocno As String
    End Class

End Namespace
