Imports Cylaza.Mediware.CAS.Repository

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Room-rent rules of a hospital, read from its inpatient parameters.
    ''' </summary>
    Public Class ApproximateBLL

        Public Function GetIPParamDetails(ByVal hospitalCode As String) As DataTable
            Return GetTable("SELECT ipc_halfdayroomrent, ipn_gracehour, ipc_packagemode FROM ip_param WHERE ho_code = @p0", hospitalCode)
        End Function

        ''' <summary>
        ''' The date and time, as dd/MM/yyyy hh:mm:ss tt, up to which an open stay is charged: now.
        ''' </summary>
        Public Function GetRoomRentBaseTime() As String
            Return New GenFunction().GetDateString(Date.Now, "dd/MM/yyyy hh:mm:ss tt")
        End Function

        ''' <summary>
        ''' The signed-in hospital's room-rent base hour; 0 counts rent by calendar days.
        ''' </summary>
        Public Function GetRoomRentBaseHr() As Integer
            Return Val(GetText("SELECT ipn_roomrentbasehr FROM ip_param WHERE ho_code = @p0", CurrentHospital()))
        End Function

        ''' <summary>
        ''' "Y" when the bed's room type charges a part day as a half day.
        ''' </summary>
        Public Function GetRoomTypeCalc(ByVal bedCode As String) As String
            Dim calc As String = GetText("SELECT r.rtc_calc FROM bed b JOIN room_type r ON r.rt_code = b.rt_code WHERE b.bd_code = @p0", bedCode)
            Return If(calc = "", "N", calc)
        End Function

        ''' <summary>
        ''' The rent categories of one occupancy (rdn_amount a day); the room serial comes quoted.
        ''' </summary>
        Public Function GetCategoryForRoomRentForSummary(ByVal ipNo As String, ByVal hospitalCode As String, ByVal roomSlno As String, ByVal occupiedBy As String, ByVal fromDate As Date, ByVal toDate As Date) As DataTable
            Return GetTable("SELECT d.rdn_amount FROM room_rent_detail d JOIN room_occupancy o ON o.rm_slno = d.rm_slno " &
                            "JOIN ip_admission a ON a.ipd_ipno = o.ipd_ipno WHERE o.ipd_ipno = @p0 AND a.ho_code = @p1 AND d.rm_slno = @p2::int AND o.rmc_occupby = @p3",
                            ipNo, hospitalCode, roomSlno.Trim("'"c), occupiedBy)
        End Function

    End Class

End Namespace
