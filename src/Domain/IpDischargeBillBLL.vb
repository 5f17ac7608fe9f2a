Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Repository
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' The stay's admission, room occupancies, billed lines and packages, as the package billing
    ''' screen reads and saves them. Dates go to the screen as day-first text.
    ''' </summary>
    Public Class IpDischargeBillBLL

        ''' <summary>
        ''' PostgreSQL to_char pattern, quotes included, that is pasted into the SQL text. It gives
        ''' day-first dates on a 12-hour clock with an AM/PM marker, the same shape as "dd/MM/yyyy
        ''' hh:mm:ss tt" that GenFunction.ConvertToDate reads back; a quarter past two in the
        ''' afternoon comes out as 02:15:00 PM.
        ''' </summary>
        Private Const RoomDate As String = "'DD/MM/YYYY HH12:MI:SS AM'"

        ''' <summary>
        ''' Picks the newest admission by ipd_date when the patient has several; LIMIT 1 returns a
        ''' single number.
        ''' </summary>
        Public Function FindInPatientNo(ByVal patientNo As String, ByVal hospitalCode As String) As String
            Return GetText("SELECT ipd_ipno FROM ip_admission WHERE ptc_ptno = @p0 AND ho_code = @p1 ORDER BY ipd_date DESC LIMIT 1", patientNo, hospitalCode)
        End Function

        ''' <summary>
        ''' Age is measured up to the admission date, not today, and only whole years are kept, so
        ''' 45 years 11 months shows as "45 Y". It is blank when there is no birth date. Bed, room
        ''' type and doctor are outer joins, so an admission without them still returns its row with
        ''' nulls there.
        ''' </summary>
        Public Function GET_IPADMISDATA(ByVal ipNo As String, ByVal hospitalCode As String) As DataTable
            Return GetTable("SELECT a.dmc_slno, a.pkc_status, p.ptc_salutn AS salutn, p.ptc_ptname, p.ptc_loadd1, p.ptc_loadd2, p.ptc_loadd3, p.ptc_loadd4, " &
                            "CASE WHEN p.ptd_dob IS NULL THEN '' ELSE date_part('year', age(a.ipd_date, p.ptd_dob))::int || ' Y' END AS age, " &
                            "b.bdc_no AS bedno, d.docname, r.rtc_desc AS rmcatg, a.ipd_date, a.ins_slno " &
                            "FROM ip_admission a JOIN patient p ON p.ptc_ptno = a.ptc_ptno LEFT JOIN bed b ON b.bd_code = a.bd_code " &
                            "LEFT JOIN room_type r ON r.rt_code = b.rt_code LEFT JOIN doctor d ON d.doc_code = a.doc_code " &
                            "WHERE a.ipd_ipno = @p0 AND a.ho_code = @p1", ipNo, hospitalCode)
        End Function

        ''' <summary>
        ''' Inner join on ip_insurance, so a stay with no matching insurance serial returns no row.
        ''' </summary>
        Public Function GetPatientInsurance(ByVal ipNo As String, ByVal hospitalCode As String) As DataTable
            Return GetTable("SELECT i.ip_coperbasedon FROM ip_admission a JOIN ip_insurance i ON i.ins_slno = a.ins_slno " &
                            "WHERE a.ipd_ipno = @p0 AND a.ho_code = @p1", ipNo, hospitalCode)
        End Function

        ''' <summary>
        ''' The packages applied to the stay. The page passes the three filters empty.
        ''' </summary>
        Public Function GetPatientPackageDetails(ByVal ipNo As String, ByVal filter1 As String, ByVal filter2 As String, ByVal filter3 As String) As DataTable
            ' The serial numbers follow the same start-date-then-code order as the rows. Amount
            ' falls back to the master price while the stay has none of its own; appamount and
            ' amount are the columns that SavePatientPackageBillDetails writes.
            Return GetTable("SELECT row_number() OVER (ORDER BY pp.ppd_stdate, pp.pk_code) AS slno, m.pkc_desc, pp.pk_code, COALESCE(pp.ppn_amount, m.pkn_amount) AS amount, pp.ppn_billamount AS appamount, " &
                            "m.pkc_includemedicine, m.pkc_includeprocedure, to_char(pp.ppd_stdate, 'DD/MM/YYYY') AS stdate, m.pkn_duration AS duration, " &
                            "to_char(pp.ppd_enddate, 'DD/MM/YYYY') AS enddate FROM patient_package pp JOIN package_master m ON m.pk_code = pp.pk_code " &
                            "WHERE pp.ipd_ipno = @p0 ORDER BY pp.ppd_stdate, pp.pk_code", ipNo)
        End Function

        ''' <summary>
        ''' What the package allows, grouped by section under the names the package view shows.
        ''' </summary>
        Public Function GetPackageDataDetails(ByVal packageCode As String) As DataTable
            ' Codes outside the six listed get a null type. The sort places sections by where
            ' their code sits in the joined string (ROM 1, VST 4, SUR 7, SVR 10, BIL 13, PHB 16).
            ' An unlisted code gets position 0 and sorts first.
            Return GetTable("SELECT CASE pdc_type WHEN 'ROM' THEN 'Room Details' WHEN 'VST' THEN 'Visit Details' WHEN 'SUR' THEN 'Surgery Details' " &
                            "WHEN 'SVR' THEN 'Service Details' WHEN 'BIL' THEN 'Billing Details' WHEN 'PHB' THEN 'Pharmacy Details' END AS type, " &
                            "pd_code, pdc_desc1 AS desc1, pdc_desc2 AS desc2, pdn_qty AS qty, pdn_loose AS loose, pdc_include AS include " &
                            "FROM package_detail WHERE pk_code = @p0 ORDER BY position(pdc_type IN 'ROMVSTSURSVRBILPHB'), pd_code", packageCode)
        End Function

        ''' <summary>
        ''' How much of one package item the stay has billed under the package (Qty): room days for
        ''' ROM, else quantities. No row when nothing is billed.
        ''' </summary>
        Public Function GetPackageBillDetails(ByVal packageCode As String, ByVal ipNo As String, ByVal transType As String, ByVal itemCode As String) As DataTable
            ' For rooms the item code is matched against the occupancy's room type, and days are
            ' counted as calendar-date differences. A room taken on the 3rd at night and released
            ' on the 5th in the morning counts 2; an open one counts up to today.
            If transType = "ROM" Then
                Return GetTable("SELECT SUM(COALESCE(rmd_relesedate, localtimestamp)::date - rmd_occupdate::date) AS qty FROM room_occupancy " &
                                "WHERE pk_code = @p0 AND ipd_ipno = @p1 AND rmc_rtcode = @p2 GROUP BY pk_code", packageCode, ipNo, itemCode)
            End If
            ' Only lines already marked in a package (pkc_status 'Y') count, and surgeries match
            ' on sr_code. With GROUP BY, no matching line means no row at all, rather than one row
            ' with a null sum.
            Return GetTable("SELECT SUM(qty) AS qty FROM bill_line WHERE pk_code = @p0 AND ipd_ipno = @p1 AND transtype = @p2 AND pkc_status = 'Y' " &
                            "AND CASE WHEN transtype = 'SUR' THEN sr_code ELSE itemcode END = @p3 GROUP BY pk_code", packageCode, ipNo, transType, itemCode)
        End Function

        ''' <summary>
        ''' The stay's room occupancies begun by the given date; an open one has no release date.
        ''' </summary>
        Public Function GetPatientRoomRentDetails(ByVal bedCode As String, ByVal roomType As String, ByVal ipNo As String, ByVal hospitalCode As String, ByVal uptoDate As Date, ByVal packageCode As String) As DataTable
            ' Dates come back as text in the RoomDate pattern. Comparing dates only means an
            ' occupancy begun at any hour of uptoDate's day is included.
            Return GetTable("SELECT o.rm_slno, b.bdc_no, r.rtc_desc, o.rmc_occupby, to_char(o.rmd_occupdate, " & RoomDate & ") AS rmd_occupdate, " &
                            "to_char(o.rmd_relesedate, " & RoomDate & ") AS rmd_relesedate, o.patienttype, o.rmc_rtcode, o.rmc_split, o.rmc_relesetype, " &
                            "o.bd_code, o.pk_code FROM room_occupancy o JOIN bed b ON b.bd_code = o.bd_code JOIN room_type r ON r.rt_code = o.rmc_rtcode " &
                            "JOIN ip_admission a ON a.ipd_ipno = o.ipd_ipno WHERE o.ipd_ipno = @p0 AND a.ho_code = @p1 AND o.rmd_occupdate::date <= @p2 " &
                            "ORDER BY o.rmd_occupdate, o.rm_slno", ipNo, hospitalCode, uptoDate.Date)
        End Function

        ''' <summary>
        ''' The package's allowances for one section (ROM, SVR, VST, BIL, PHB or SUR) within the
        ''' dates the package runs on this stay.
        ''' </summary>
        Public Function GetPackageMasterDetails(ByVal packageCode As String, ByVal ipNo As String, ByVal transType As String) As DataTable
            ' pd_code is repeated under rt_code and sr_code so each section's caller can read the
            ' column name it expects. The join to patient_package returns nothing unless the
            ' package is applied to this stay, and a missing quantity reads as 0.
            Return GetTable("SELECT COALESCE(d.pdn_qty, 0) AS qty, d.pd_code AS rt_code, d.pd_code, d.pd_code AS sr_code, " &
                            "to_char(pp.ppd_stdate, 'DD/MM/YYYY') AS st_date, to_char(pp.ppd_enddate, 'DD/MM/YYYY') AS end_date " &
                            "FROM package_detail d JOIN patient_package pp ON pp.pk_code = d.pk_code AND pp.ipd_ipno = @p1 " &
                            "WHERE d.pk_code = @p0 AND d.pdc_type = @p2 ORDER BY d.pd_code", packageCode, ipNo, transType)
        End Function

        ''' <summary>
        ''' One row for each rent category of the occupancy, so more than one discount can come
        ''' back.
        ''' </summary>
        Public Function GetRMDiscount(ByVal roomSlno As String, ByVal ipNo As String) As DataTable
            Return GetTable("SELECT d.rdn_discountper FROM room_rent_detail d JOIN room_occupancy o ON o.rm_slno = d.rm_slno " &
                            "WHERE d.rm_slno = @p0::int AND o.ipd_ipno = @p1", roomSlno, ipNo)
        End Function

        ''' <summary>
        ''' The day's rent of the occupancy's room type; "" when there is no such occupancy.
        ''' </summary>
        Public Function GetPatientRoomRentAmount(ByVal roomSlno As String, ByVal occupiedBy As String, ByVal ipNo As String, ByVal hospitalCode As String) As String
            ' The rent comes from the room type, not from the occupancy's own rent-detail lines.
            Return GetText("SELECT r.rtn_rent FROM room_occupancy o JOIN room_type r ON r.rt_code = o.rmc_rtcode JOIN ip_admission a ON a.ipd_ipno = o.ipd_ipno " &
                           "WHERE o.rm_slno = @p0::int AND o.rmc_occupby = @p1 AND o.ipd_ipno = @p2 AND a.ho_code = @p3", roomSlno, occupiedBy, ipNo, hospitalCode)
        End Function

        ''' <summary>
        ''' The calendar days of the occupancy, an open one counted up to the room-rent base time.
        ''' </summary>
        Public Function GetPatientRoomRentDays(ByVal roomSlno As String, ByVal occupiedBy As String, ByVal ipNo As String, ByVal hospitalCode As String) As String
            ' The base time goes out as text and is read back in the same format, so upto is "now"
            ' to the second. It is used only when the occupancy has no release date.
            Dim upto As Date
            Call New GenFunction().ConvertToDate(New ApproximateBLL().GetRoomRentBaseTime(), upto, "dd/MM/yyyy hh:mm:ss tt")
            ' Only the calendar dates are subtracted; an occupancy begun at 23:00 and still open
            ' at 01:00 the next day counts 1.
            Return GetText("SELECT COALESCE(o.rmd_relesedate, @p4)::date - o.rmd_occupdate::date FROM room_occupancy o JOIN ip_admission a ON a.ipd_ipno = o.ipd_ipno " &
                           "WHERE o.rm_slno = @p0::int AND o.rmc_occupby = @p1 AND o.ipd_ipno = @p2 AND a.ho_code = @p3", roomSlno, occupiedBy, ipNo, hospitalCode, upto)
        End Function

        ''' <summary>
        ''' An unknown bed or an empty flag both come back as "N".
        ''' </summary>
        Public Function GetIsHalfDayFromBed(ByVal bedCode As String) As String
            Dim halfDay As String = GetText("SELECT bdc_halfday FROM bed WHERE bd_code = @p0", bedCode)
            Return If(halfDay = "", "N", halfDay)
        End Function

        ''' <summary>
        ''' The occupancy's rent categories with their discount, the stay's copay and the tax rates.
        ''' </summary>
        Public Function GetCategoryWiseDetl(ByVal roomSlno As String, ByVal ipNo As String, ByVal roomType As String, ByVal occupiedBy As String, ByVal scheme As String) As DataTable
            ' The insurance join is outer, so a stay without insurance still returns its
            ' categories, with a null copay in ip_copaymentoer.
            Return GetTable("SELECT d.rpc_scheme, d.rdn_amount, d.rdn_discountper, i.ip_copaymentper AS ip_copaymentoer, d.rmn_taxper, d.rmn_taxsplitper, d.rmc_taxonnet " &
                            "FROM room_rent_detail d JOIN room_occupancy o ON o.rm_slno = d.rm_slno JOIN ip_admission a ON a.ipd_ipno = o.ipd_ipno " &
                            "LEFT JOIN ip_insurance i ON i.ins_slno = a.ins_slno WHERE d.rm_slno = @p0::int AND o.ipd_ipno = @p1 AND o.rmc_rtcode = @p2 AND o.rmc_occupby = @p3",
                            roomSlno, ipNo, roomType, occupiedBy)
        End Function

        ''' <summary>
        ''' The stay's billed lines of one section (SVR, VST, BIL, PHB or SUR), within the dates
        ''' where they are given (Date.MinValue: no limit).
        ''' </summary>
        Public Function GetPackageBillingDetails(ByVal ipNo As String, ByVal transType As String, ByVal fromDate As Date, ByVal toDate As Date) As DataTable
            ' A null bound parameter makes its own date test true, so each side of the range can
            ' be left open on its own. Item and surgery codes come back as "" instead of null.
            Return GetTable("SELECT billslno, to_char(billdate, 'DD/MM/YYYY') AS billdate, billno, billcnt, COALESCE(itemcode, '') AS itemcode, item, category, progroup, " &
                            "qty, loose, rate, gross, discount, net, visittype, doctor, surgery, COALESCE(sr_code, '') AS sr_code, onadvice, batchno, doctype, " &
                            "itc_slno, itc_docno, phc_name, pk_code FROM bill_line WHERE ipd_ipno = @p0 AND transtype = @p1 " &
                            "AND (@p2::date IS NULL OR billdate >= @p2::date) AND (@p3::date IS NULL OR billdate <= @p3::date) ORDER BY billdate, billslno",
                            ipNo, transType, NoLimit(fromDate), NoLimit(toDate))
        End Function

        ''' <summary>
        ''' Date cannot be Nothing, so Date.MinValue marks "no limit" and is turned into a database
        ''' null here; the return type is Object so the null can pass.
        ''' </summary>
        Private Shared Function NoLimit(ByVal value As Date) As Object
            Return If(value = Date.MinValue, Nothing, CObj(value))
        End Function

        ''' <summary>
        ''' Saves the stay's package billing in one transaction: the room rows with their occupancy,
        ''' release and split (an added row "N" becomes a new occupancy), the other lines marked in or
        ''' out of the package, and the billed amount, total and reason on the stay's package.
        ''' Returns "True" when saved.
        ''' </summary>
        Public Function SavePatientPackageBillDetails(ByVal lines As List(Of PatientPackageBillDto), ByVal reason As String, ByVal packageCode As String, ByVal total As Double, ByVal ipNo As String, ByVal amount As String) As String
            ' All line updates and the package update share one transaction. If an exception
            ' leaves the block before Commit, disposing the open transaction rolls every change
            ' back.
            Using con As NpgsqlConnection = OpenConnection(), tran As NpgsqlTransaction = con.BeginTransaction()
                For Each line As PatientPackageBillDto In lines
                    If line.Transtype = "ROM" Then
                        ' Three release cases. No value sets the release date to null, which
                        ' reopens the occupancy. Date.MinValue sets keepRelease, so the stored
                        ' date stays. Any other date is written. A MinValue occupancy date becomes
                        ' null, which the update keeps as the stored date.
                        Dim occupied As Object = If(line.OccupDate = Date.MinValue, Nothing, CObj(line.OccupDate))
                        Dim released As Object = If(line.ReleaseDate.HasValue AndAlso line.ReleaseDate.Value <> Date.MinValue, CObj(line.ReleaseDate.Value), Nothing)
                        Dim keepRelease As Boolean = line.ReleaseDate.HasValue AndAlso line.ReleaseDate.Value = Date.MinValue
                        ' Here Billslno names an existing occupancy whose bed, room type, occupier
                        ' and patient type are copied into the new row, which is marked split 'Y'
                        ' and addrow 'N'. Its occupancy date is taken as given, so null stays null
                        ' here.
                        If line.Addrow = "N" Then
                            NewCommand(con, tran, "INSERT INTO room_occupancy (ipd_ipno, bd_code, rmc_rtcode, rmc_occupby, patienttype, rmd_occupdate, rmd_relesedate, " &
                                       "rmc_relesetype, rmc_split, rmc_addrow, pk_code) SELECT ipd_ipno, bd_code, rmc_rtcode, rmc_occupby, patienttype, @p2::timestamp, " &
                                       "@p3::timestamp, COALESCE(NULLIF(@p4, ''), rmc_relesetype), 'Y', 'N', NULLIF(@p5, '') FROM room_occupancy WHERE rm_slno = @p0::int AND ipd_ipno = @p1",
                                       {line.Billslno, ipNo, occupied, released, line.ReleaseType, line.Pkcode}).ExecuteNonQuery()
                        Else
                            ' An empty package code clears pk_code, taking the occupancy out of
                            ' the package. Empty split and release type keep the stored values.
                            NewCommand(con, tran, "UPDATE room_occupancy SET rmd_occupdate = COALESCE(@p2::timestamp, rmd_occupdate), " &
                                       "rmd_relesedate = CASE WHEN @p6 THEN rmd_relesedate ELSE @p3::timestamp END, rmc_relesetype = COALESCE(NULLIF(@p4, ''), rmc_relesetype), " &
                                       "rmc_split = COALESCE(NULLIF(@p7, ''), rmc_split), rmc_addrow = NULLIF(@p8, ''), pk_code = NULLIF(@p5, '') WHERE rm_slno = @p0::int AND ipd_ipno = @p1",
                                       {line.Billslno, ipNo, occupied, released, line.ReleaseType, line.Pkcode, keepRelease, line.Rmc_Split, line.Addrow}).ExecuteNonQuery()
                        End If
                    Else
                        ' "Y" ties the line to this package. Otherwise a line tied to this package
                        ' is freed, and lines of other packages stay as they are. Both CASEs read
                        ' the row's old pk_code, because SET expressions see values from before
                        ' the update. "SVC" is stored as "SVR".
                        NewCommand(con, tran, "UPDATE bill_line SET pk_code = CASE WHEN @p3 = 'Y' THEN @p4 WHEN pk_code = @p4 THEN NULL ELSE pk_code END, " &
                                   "pkc_status = CASE WHEN @p3 = 'Y' THEN 'Y' WHEN pk_code = @p4 THEN NULL ELSE pkc_status END WHERE billslno = @p0::int AND ipd_ipno = @p1 AND transtype = @p2",
                                   {line.Billslno, ipNo, If(line.Transtype = "SVC", "SVR", line.Transtype), line.Pkc_Status, packageCode}).ExecuteNonQuery()
                    End If
                Next
                ' Val reads the leading number of the text, so "1500.50" gives 1500.5 and "" gives
                ' 0.
                Dim saved As Integer = NewCommand(con, tran, "UPDATE patient_package SET ppn_billamount = @p2, ppn_amount = @p3, ppc_reason = @p4 WHERE ipd_ipno = @p0 AND pk_code = @p1",
                                                  {ipNo, packageCode, CDec(total), CDec(Val(amount)), reason}).ExecuteNonQuery()
                ' No row means this package is not applied to the stay; the room and line changes
                ' made above are undone with it.
                If saved = 0 Then
                    tran.Rollback()
                    Return "False"
                End If
                tran.Commit()
            End Using
            ' The result is the text "True" or "False", not a Boolean.
            Return "True"
        End Function

    End Class

End Namespace
