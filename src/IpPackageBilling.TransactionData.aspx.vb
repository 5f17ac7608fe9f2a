Imports System.Data
Imports System.Web.UI

Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Service
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Repository
Imports System.Web.UI.HtmlControls

Partial Class IP_IpPackageBilling
    Inherits System.Web.UI.Page

#Region "LoadTransactionData"
    ''' <summary>
    ''' Builds the package billing grids for the patient in hidIpno against the package in
    ''' hidPkcode. An empty sMode loads every section. "SVR", "BIL" and "PHB" reload only their own
    ''' section. "ROM", "VST" and "SUR" rebind nothing; they only switch the visible section and
    ''' recompute its totals from the rows already in the repeater. sSplit = "Y" turns package
    ''' matching on regardless of hidTotAppamount.
    ''' </summary>
    Public Sub LoadTransactionData(ByVal sMode As String, Optional ByVal sSplit As String = "")
        Try
            ' dBilBllObj supplies the room-rent, room discount, package master and billing rows.
            ' ApproximateBLLObj supplies the inpatient parameters and the room-rent base time,
            ' base hour, room-type and category settings. Both are created fresh on every call.
            Dim dBilBllObj As New Cylaza.Mediware.CAS.Domain.IpDischargeBillBLL
            Dim ApproximateBLLObj As New Cylaza.Mediware.CAS.Domain.ApproximateBLL
            ' dt and packDt are reused by every section. Each section replaces dt with its own
            ' source rows and packDt with the package entries for its own type code, so quantities
            ' used up in one section never carry into the next.
            Dim dt As DataTable
            Dim packDt As DataTable
            Dim dr As DataRow
            Dim dtAdmission As Date
            Dim dtToday As Date
            Dim sBillDate As String
            Dim sStartDate As String
            Dim sEndDate As String
            Dim dBillDate As Date
            Dim pkStartdt As Date
            Dim pkEnddt As Date
            ' dBillRate and dBillDis hold the rate and flat discount read with Val from the
            ' current row. They are set again for every service, bill and surgery row before any
            ' use.
            Dim dBillRate As Double
            Dim dBillDis As Double
            Dim iPackQty As Integer
            Dim iQty As Integer
            ' iDaysLeft is declared at method level and keeps its value across rooms. A first pass
            ' replaces it with the computed days before the package step reads it, so only a
            ' second pass of the same room depends on what the previous pass left.
            Dim iDaysLeft As Integer
            Dim i As Integer
            Dim hlfdayrent As String
            Dim graceHour As String
            Dim packagemode As String
            Dim baseTime As String
            Dim rentAmount As String
            Dim rentDays As String
            Dim roomRentBaseHr As String
            Dim bedHalfDay As String
            Dim roomTypeCalc As String
            Dim dtOccup As DateTime
            Dim dtReleaseTime As DateTime
            ' ishalf only ever holds 0.5 and is read only right after it is set.
            Dim ishalf As Double
            Dim dtRentCategories As DataTable
            Dim dtCategoryWise As DataTable
            Dim roomrentdetl As Cylaza.Mediware.CAS.Core.RoomRentdetlDto
            ' copayAmount, discount, dNetAmount and dTaxAMount are recomputed for each
            ' category-wise detail row in the room tax loop. Being method-level, they keep the
            ' previous detail row's values in any branch that does not set them.
            Dim copayAmount As Double
            Dim dNetAmount As Double
            Dim discount As Double
            Dim dTaxAMount As Double
            Dim categoryRent As Double
            Dim discountamount As Double
            Dim partdiscount As Double
            Dim dtSvcFrom, dtSvcTo As Date
            Dim dtBilFrom, dtBilTo As Date
            Dim dtPhbFrom, dtPhbTo As Date
            ' As locals these start at 0, which the room totals loop relies on. Every other
            ' section sets them to 0 before summing.
            Dim tNetAmt As Double
            Dim tGrossAmt As Double

            ' Holds the package code of the source row being processed, with a null column read as
            ' empty. Each row of every section assigns it again.
            Dim sRowPkCode As String = ""
            Dim sPkCode As String = hidPkcode.Value
            ' dTotAppAmt sums the nets of rows that already carry the current package code, and
            ' dTotBilAmt sums every row marked as in the package. On a full load both run across
            ' all six sections before they are written out at the end.
            Dim dTotAppAmt As Double = 0.0
            Dim dTotBilAmt As Double = 0.0
            ' Starts True for each section and is cleared by any row left outside the package. It
            ' decides whether that section's header include boxes get ticked.
            Dim bIsAllIncluded As Boolean = True
            Dim bIsIncludeMed As Boolean
            Dim bIsIncludeProc As Boolean

            ' Only the exact text "Y" turns either flag on. Any other value, including an empty
            ' field, counts as excluded, and when matching is on this switches the bill or
            ' pharmacy section to its reversed marking.
            If hidincludemedvalue.Value = "Y" Then
                bIsIncludeMed = True
            Else
                bIsIncludeMed = False
            End If

            If hidincludeprocvalue.Value = "Y" Then
                bIsIncludeProc = True
            Else
                bIsIncludeProc = False
            End If

            Dim bIsPkInclude As Boolean = False
            ' Package matching is on only when the earlier load found nothing already applied
            ' under this package: an applied amount of zero, however many decimals it is written
            ' with. Otherwise it stays False unless sSplit is "Y".
            If Val(hidTotAppamount.Value) = 0 Then
                bIsPkInclude = True
            End If

            ' The per-row result of package matching. Each section clears it after marking a
            ' matched row, so a match never spills into the next row.
            Dim bIsInclude As Boolean = False
            Dim bIsSplit As Boolean = False
            ' Numbers the displayed rows of the room, service, bill and pharmacy sections from 1,
            ' and is set back to 0 before each section.
            Dim iSlno As Int32 = 0

            ' The sSplit argument is read only here. The room loop below overwrites it as its own
            ' first-pass marker before any other read.
            If sSplit = "Y" Then
                bIsPkInclude = True
            End If

            'roomrent
            If sMode = "" Then
                Dim roomdt As New DataTable
                Dim dtparam As DataTable

                ' Half-day rent, grace hours and package mode default to "N", 2 and "O" when the
                ' column is null. With no parameter row they stay Nothing, which does not equal
                ' "N", so the extra-day rule below is skipped.
                dtparam = ApproximateBLLObj.GetIPParamDetails(Session("HoCode").ToString)
                ' Only the first parameter row is read.
                If dtparam.Rows.Count > 0 Then
                    ' IIf returns Object and evaluates both arms, so the column is read even when
                    ' it is null. The result is converted to String on assignment, so a numeric
                    ' grace-hour value is held as its text form until it is used as hours below.
                    hlfdayrent = IIf(IsDBNull(dtparam.Rows(0)("IPC_HALFDAYROOMRENT")), "N", dtparam.Rows(0)("IPC_HALFDAYROOMRENT"))
                    graceHour = IIf(IsDBNull(dtparam.Rows(0)("IPN_GRACEHOUR")), "2", dtparam.Rows(0)("IPN_GRACEHOUR"))
                    packagemode = IIf(IsDBNull(dtparam.Rows(0)("Ipc_Packagemode")), "O", dtparam.Rows(0)("Ipc_Packagemode"))
                End If

                Dim dtRomdiscount As DataTable
                Dim decGroupAmnt As Decimal = 0
                Dim tot As Decimal = 0
                ' rowTax sums the tax of every category-wise detail row for one pass and is
                ' cleared at the start of each pass.
                Dim rowTax As Double = 0.0

                ' Columns.Add with only a name creates String columns. Days, Rent and every amount
                ' are therefore stored as text and read back with CDbl or Val wherever they are
                ' summed or multiplied.
                roomdt.Columns.Add("Slno")
                roomdt.Columns.Add("Bdc_No")
                roomdt.Columns.Add("Rtc_Desc")
                roomdt.Columns.Add("Rmd_Occupdate")
                roomdt.Columns.Add("Rmd_Relesedate")
                roomdt.Columns.Add("Releasetype")
                roomdt.Columns.Add("Rt_Code")
                roomdt.Columns.Add("OccupBy")
                roomdt.Columns.Add("Rm_Slno")
                roomdt.Columns.Add("Patienttype")
                roomdt.Columns.Add("Days")
                roomdt.Columns.Add("Rent")
                roomdt.Columns.Add("Discount")
                roomdt.Columns.Add("TotalNet")
                roomdt.Columns.Add("TotalTax")
                roomdt.Columns.Add("Pk_Code")
                roomdt.Columns.Add("Pkc_Status")
                roomdt.Columns.Add("Pkc_Enable")
                roomdt.Columns.Add("Pkc_Color")
                roomdt.Columns.Add("Addrow")
                roomdt.Columns.Add("Rmc_Enable")
                roomdt.Columns.Add("Rmc_Packagemode")
                roomdt.Columns.Add("Rmc_Split")

                ' dtAdmission and dtToday are used only for the same-day
                ' minimum-charge test further down.
                _genFun.ConvertToDate(txtAdmissionDate.Value, dtAdmission, "dd/MM/yyyy")
                ' Today's date goes through the same day-first conversion as the admission date,
                ' so the two compare as plain dates in the same-day rule.
                _genFun.ConvertToDate(Date.Now.Date, dtToday, "dd/MM/yyyy")
                ' Room rows are read as of today. Each row gives the bed, room type, occupant,
                ' release type, split mark and any package code that the passes below work from.
                dt = dBilBllObj.GetPatientRoomRentDetails("", "", hidIpno.Value, Session("HoCode").ToString, Date.Now.Date, "")
                ' The package's room entries give a room type (Rt_Code) and a day allowance (Qty).
                ' The allowance is used up in place as rooms are matched, so earlier rooms reduce
                ' what later rooms can get.
                packDt = dBilBllObj.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "ROM")
                ' Qty is made writable because the matching loops below write the remaining
                ' package quantity back into it.
                packDt.Columns("Qty").ReadOnly = False

                ' With no room rows the room repeater is not rebound, its header box is not
                ' touched, and rooms add nothing to either total.
                If dt.Rows.Count > 0 Then
                    For i = 0 To dt.Rows.Count - 1
                        ' These three sums belong to one room and are cleared before its first
                        ' pass; partdiscount is cleared again on every pass.
                        categoryRent = 0
                        discountamount = 0
                        partdiscount = 0
                        ' Each pass adds one display row. A pass that uses up the allowed days on
                        ' a longer stay sets bIsSplit, and the loop runs again to add a row for
                        ' the remaining days. iDaysLeft carries the days still to place between
                        ' passes.
                        Do
                            dr = roomdt.NewRow
                            partdiscount = 0
                            rowTax = 0
                            ' Slno runs across split rows, so one stay split in two takes two
                            ' numbers.
                            dr("Slno") = iSlno + 1
                            dr("Bdc_No") = dt.Rows(i)("Bdc_No").ToString
                            dr("Rtc_Desc") = dt.Rows(i)("Rtc_Desc").ToString
                            dr("OccupBy") = dt.Rows(i)("Rmc_Occupby").ToString
                            ' The dates are copied with ToString and parsed back below with a
                            ' fixed day-first, 12-hour pattern, so this text form must match that
                            ' pattern.
                            dr("Rmd_Occupdate") = dt.Rows(i)("Rmd_Occupdate").ToString
                            dr("Rmd_Relesedate") = dt.Rows(i)("Rmd_Relesedate").ToString
                            dr("Patienttype") = dt.Rows(i)("Patienttype").ToString
                            dr("Rt_Code") = dt.Rows(i)("Rmc_Rtcode").ToString
                            dr("Rm_Slno") = dt.Rows(i)("Rm_Slno").ToString
                            ' On a second pass this is the remainder left by the first pass; on a
                            ' first pass it is replaced by the computed days below.
                            dr("Days") = iDaysLeft
                            ' A source row already marked as split keeps "Y" here, and the enable
                            ' rules below never offer such a row for another split.
                            dr("Rmc_Split") = dt.Rows(i)("Rmc_Split").ToString

                            ' Each discount row for the room adds its rdn_discountper percentage
                            ' of decGroupAmnt to discountamount. That sum is collected into tot
                            ' after the room's last pass.
                            dtRomdiscount = dBilBllObj.GetRMDiscount(dt.Rows(i)("Rm_Slno").ToString, hidIpno.Value)
                            If dtRomdiscount.Rows.Count > 0 Then
                                For j As Integer = 0 To dtRomdiscount.Rows.Count - 1
                                    discountamount += (decGroupAmnt * CDec(dtRomdiscount.Rows(j)("rdn_discountper").ToString)) / 100
                                Next
                            End If
                            ' The base time is fetched on every pass and falls back to "0" when
                            ' empty.
                            baseTime = ApproximateBLLObj.GetRoomRentBaseTime()
                            If baseTime = "" Then baseTime = "0"
                            _genFun.ConvertToDate(dr("Rmd_Occupdate"), dtOccup, "dd/MM/yyyy hh:mm:ss tt")
                            _genFun.ConvertToDate(dr("Rmd_Relesedate"), dtReleaseTime, "dd/MM/yyyy hh:mm:ss tt")

                            ' Rent amount and rent days come back as text and are handled through
                            ' implicit conversions. Results such as an extra day or a half day are
                            ' written back into the same strings.
                            rentAmount = dBilBllObj.GetPatientRoomRentAmount(dt.Rows(i)("RM_SLNO").ToString, dt.Rows(i)("RMC_OCCUPBY").ToString, hidIpno.Value, Session("HoCode").ToString)

                            rentDays = dBilBllObj.GetPatientRoomRentDays(dt.Rows(i)("RM_SLNO").ToString, dt.Rows(i)("RMC_OCCUPBY").ToString, hidIpno.Value, Session("HoCode").ToString)
                            ' The same-day rule below compares this with 0.0, so only a value that
                            ' reads as zero lets that rule add a day.
                            roomRentBaseHr = ApproximateBLLObj.GetRoomRentBaseHr().ToString

                            ' Together with the release type and the occupant, this bed flag
                            ' decides whether the extra-day rule can apply.
                            bedHalfDay = dBilBllObj.GetIsHalfDayFromBed(dt.Rows(i)("BD_CODE").ToString)

                            ' With half-day rent off, a discharge-type ("D") release by the
                            ' patient ("P") from a bed not marked half-day gets one extra day.
                            ' This happens when the release time of day passes the occupancy time
                            ' plus the grace hours.
                            If hlfdayrent = "N" Then
                                ' VB's And evaluates all three tests, so every column is read even
                                ' when the first test already fails.
                                If dt.Rows(i)("RMC_RELESETYPE").ToString = "D" And dt.Rows(i)("RMC_OCCUPBY").ToString = "P" And bedHalfDay = "N" Then

                                    ' A stay that starts and ends on the same date never gets the
                                    ' extra day.
                                    If dtOccup.Date <> dtReleaseTime.Date Then
                                        ' The release must also fall later in the day than the
                                        ' occupancy. A release earlier in the day than the
                                        ' occupancy never earns the extra day, whatever the grace
                                        ' hours.
                                        If dtOccup.TimeOfDay < dtReleaseTime.TimeOfDay Then
                                            ' The graceHour text is converted to a number of hours
                                            ' here.
                                            ' Only whole hours are compared. An occupancy at 10:40
                                            ' with 2 grace hours gives hour 12. A release at 13:10
                                            ' (hour 13) adds a day; one at 12:59 (hour 12) does
                                            ' not.
                                            If dtOccup.AddHours(graceHour).TimeOfDay.Hours < dtReleaseTime.TimeOfDay.Hours Then
                                                rentDays = CDec(rentDays) + 1
                                            End If
                                        End If
                                    End If

                                End If
                            End If

                            ' A same-day admission with a discharge-type release and zero counted
                            ' days is billed one day, provided the base-hour setting is 0.
                            If rentDays = 0 And dtAdmission = dtToday And dt.Rows(i)("RMC_RELESETYPE").ToString = "D" And roomRentBaseHr = 0.0 Then
                                rentDays = 1
                            End If

                            ' An open occupancy has no release date, so the end of the stay is
                            ' taken from the room-rent base time.
                            If IsDBNull(dt.Rows(i)("RMD_RELESEDATE")) Then
                                dtReleaseTime = CDate(ApproximateBLLObj.GetRoomRentBaseTime)
                                If (baseTime <> "") Then _genFun.ConvertToDate(baseTime, dtReleaseTime, "dd/MM/yyyy hh:mm:ss tt")
                            End If

                            Dim extraHours As Double
                            ' The hours the stay runs past its last whole day.
                            extraHours = (dtReleaseTime - dtOccup).TotalHours Mod 24

                            ' The setting is read per bed code, and only "Y" enables the half-day
                            ' addition.
                            roomTypeCalc = ApproximateBLLObj.GetRoomTypeCalc(dt.Rows(i)("bd_code"))

                            If roomTypeCalc = "Y" Then
                                ' Hours is only the whole-hour part, so up to 12 hours 59 minutes
                                ' still counts as a half day. For example, occupancy at 10:00 and
                                ' release two days later at 16:00 is 54 hours, or 6 after Mod 24,
                                ' so a count of 2 days becomes 2.5. A stay of exact whole days has
                                ' 0 minutes over and adds nothing.
                                If TimeSpan.FromHours(extraHours).Hours <= 12 And TimeSpan.FromHours(extraHours).TotalMinutes <> 0 Then
                                    ishalf = 0.5
                                    ' rentDays becomes text such as "2.5". When it is stored into
                                    ' the Integer iDaysLeft, the conversion rounds to even: 2.5
                                    ' gives 2 and 3.5 gives 4. The row's Days column keeps the
                                    ' half day.
                                    rentDays = CDbl(rentDays) + ishalf
                                End If
                            End If

                            ' This is the second pass of a split. The row covers the last iDaysLeft
                            ' days before release, is marked as a split row, and clears bIsSplit
                            ' so the loop ends unless the package step splits it again.
                            If bIsSplit = True Then
                                ' For example, a release at 10:00 on day 5 with 2 days left starts
                                ' this row at 10:00 on day 3. That is exactly where the first row
                                ' of the split was made to end.
                                dr("Rmd_Occupdate") = _genFun.GetDateString(dtReleaseTime.AddDays(-iDaysLeft), "dd/MM/yyyy hh:mm:ss tt")
                                dr("Rmd_Relesedate") = dt.Rows(i)("Rmd_Relesedate").ToString
                                bIsSplit = False
                                dr("AddRow") = "N"
                                ' The second row keeps the source row's release type and release
                                ' date, while the first row of the split was given release type
                                ' "T".
                                dr("Releasetype") = dt.Rows(i)("RMC_RELESETYPE").ToString
                                dr("Rmc_Split") = "Y"
                                ' With sSplit at "N", the package step reads the package quantity
                                ' instead of the user's day count, and the non-package branch
                                ' leaves the row's days as they are. A second pass therefore
                                ' splits again only when the package allowance is still short.
                                sSplit = "N"
                            Else
                                ' On the first pass the row starts with all computed days, and
                                ' sSplit = "Y" tells the package step below that this is the first
                                ' pass.
                                dr("Days") = rentDays
                                iDaysLeft = rentDays
                                sSplit = "Y"
                            End If

                            ' The room serial number is passed wrapped in single quotes.
                            Dim quote As String = "'"
                            dtRentCategories = ApproximateBLLObj.GetCategoryForRoomRentForSummary(hidIpno.Value, Session("HoCode").ToString, quote & dt.Rows(i)("RM_SLNO").ToString & quote, dt.Rows(i)("RMC_OCCUPBY").ToString, Date.MinValue, Date.MinValue)
                            ' When category rows exist, their summed rdn_amount replaces the rent
                            ' from GetPatientRoomRentAmount for this pass.
                            If dtRentCategories.Rows.Count > 0 Then
                                For j As Integer = 0 To dtRentCategories.Rows.Count - 1
                                    categoryRent += CDbl(dtRentCategories.Rows(j)("rdn_amount").ToString)
                                Next
                                ' The Double sum is stored back into the text rentAmount, so the
                                ' row shows the category total rather than the
                                ' GetPatientRoomRentAmount value.
                                rentAmount = categoryRent
                            End If

                            If rentAmount = "" Then
                                dr("Rent") = "0.00"
                                ' An empty rent is shown and kept as 0.00, so the row's TotalNet
                                ' also comes out as 0.00.
                                rentAmount = "0.00"
                            Else
                                ' Group digits are turned off so that CDbl and Val can read the
                                ' text back; Val would stop at a thousands separator.
                                dr("Rent") = FormatNumber(CDec(rentAmount.ToString.Trim), decCount, , , TriState.False)
                            End If

                            ' Cleared so the next pass of the same room sums its categories from
                            ' zero instead of adding to this pass's total.
                            categoryRent = 0

                            sRowPkCode = IIf(IsDBNull(dt.Rows(i)("Pk_Code")), "", dt.Rows(i)("Pk_Code"))
                            ' A room row can draw on the package only when it carries no package
                            ' or this package, matching is on, and the package has room entries.
                            If ((sRowPkCode = "" Or sRowPkCode = sPkCode) And bIsPkInclude = True And packDt.Rows.Count > 0) Then
                                For s = 0 To packDt.Rows.Count - 1

                                    ' On the first pass for the room and occupant the user picked,
                                    ' the day limit is the user's day count instead of the package
                                    ' quantity.
                                    If sSplit = "Y" And dr("Rm_Slno") = hidSelRmslno.Value And dr("Occupby") = hidSelOccupby.Value Then
                                        ' Val reads a blank or non-numeric day count as 0. A zero
                                        ' limit fails the iQty > 0 test below, so the picked row
                                        ' is then left unmatched.
                                        iQty = Val(hidSelDays.Value)
                                    Else
                                        ' Qty is read fresh on each pass, so deductions made by
                                        ' earlier rooms or passes lower what this row can get.
                                        iQty = packDt.Rows(s)("Qty")
                                    End If

                                    ' Only the picked room and occupant are matched. Every other
                                    ' row keeps its days and stays outside the package unless it
                                    ' already carries this package code.
                                    If dr("Rm_Slno") = hidSelRmslno.Value And dr("Occupby") = hidSelOccupby.Value Then
                                        ' On a first pass the room type need not match: the user's
                                        ' day count alone can split the row. Only a matching room
                                        ' type draws on the package quantity.
                                        If (packDt.Rows(s)("Rt_Code") = dt.Rows(i)("Rmc_Rtcode") Or sSplit = "Y") And iQty > 0 Then
                                            ' Example: a 5-day stay with a limit of 3. When the
                                            ' room type matches, this row gets 3 days and the
                                            ' package quantity drops by 3 on the first pass. The
                                            ' row ends 2 days before release, iDaysLeft becomes 2, and
                                            ' bIsSplit adds a second row for the last 2 days.
                                            If iDaysLeft > iQty Then
                                                dr("Days") = iQty
                                                If packDt.Rows(s)("Rt_Code") = dt.Rows(i)("Rmc_Rtcode") Then
                                                    ' On a second pass the package entry is emptied
                                                    ' outright rather than reduced by the days given to
                                                    ' this row.
                                                    If sSplit <> "Y" Then
                                                        packDt.Rows(s)("Qty") = 0
                                                        packDt.AcceptChanges()
                                                    Else
                                                        packDt.Rows(s)("Qty") = packDt.Rows(s)("Qty") - iQty
                                                        packDt.AcceptChanges()
                                                    End If
                                                End If
                                                iDaysLeft = iDaysLeft - iQty
                                                dr("Rmd_Occupdate") = dt.Rows(i)("Rmd_Occupdate").ToString
                                                dr("Rmd_Relesedate") = _genFun.GetDateString(dtReleaseTime.AddDays(-iDaysLeft), "dd/MM/yyyy hh:mm:ss tt")
                                                ' The first row of a split ends before the real
                                                ' release, so it gets release type "T" and Addrow
                                                ' "E". The row built on the next pass carries the
                                                ' real release.
                                                dr("Releasetype") = "T"
                                                dr("Addrow") = "E"
                                                dr("Rmc_Split") = IIf(sSplit = "Y", "Y", "N")
                                                bIsSplit = True
                                            ElseIf iQty > iDaysLeft Then
                                                dr("Days") = iDaysLeft
                                                If packDt.Rows(s)("Rt_Code") = dt.Rows(i)("Rmc_Rtcode") Then
                                                    packDt.Rows(s)("Qty") = iQty - iDaysLeft
                                                    packDt.AcceptChanges()
                                                End If
                                            Else
                                                dr("Days") = iDaysLeft
                                                If packDt.Rows(s)("Rt_Code") = dt.Rows(i)("Rmc_Rtcode") Then
                                                    packDt.Rows(s)("Qty") = 0
                                                    packDt.AcceptChanges()
                                                End If
                                            End If

                                            ' A row that was split only because it is on its first
                                            ' pass, without a room-type match, is not counted as
                                            ' included.
                                            If packDt.Rows(s)("Rt_Code") = dt.Rows(i)("Rmc_Rtcode") Then
                                                bIsInclude = True
                                            End If
                                            ' Only the first package row that passes is used.
                                            Exit For
                                        End If
                                    End If
                                Next

                            Else

                                ' Outside the package, the picked room and occupant can still be
                                ' split by the user's day count. Other rows use their own day
                                ' count, which never splits them.
                                If sSplit = "Y" And dr("Rm_Slno") = hidSelRmslno.Value And dr("Occupby") = hidSelOccupby.Value Then
                                    iQty = Val(hidSelDays.Value)
                                Else
                                    iQty = iDaysLeft
                                End If

                                ' Only a first pass can split here; on a second pass the row keeps
                                ' the iDaysLeft it was given.
                                If sSplit = "Y" And iQty > 0 Then
                                    ' For example, 5 days with a user count of 3 gives this row 3
                                    ' days, ending 2 days before release. The next pass adds a row
                                    ' for the last 2 days.
                                    If iDaysLeft > iQty Then
                                        dr("Days") = iQty
                                        If sSplit <> "Y" Then
                                            iDaysLeft = 0
                                        Else
                                            iDaysLeft = iDaysLeft - iQty
                                        End If

                                        dr("Rmd_Occupdate") = dt.Rows(i)("Rmd_Occupdate").ToString
                                        dr("Rmd_Relesedate") = _genFun.GetDateString(dtReleaseTime.AddDays(-iDaysLeft), "dd/MM/yyyy hh:mm:ss tt")
                                        dr("Releasetype") = "T"
                                        dr("Addrow") = "E"
                                        dr("Rmc_Split") = IIf(sSplit = "Y", "Y", "N")
                                        bIsSplit = True
                                    ElseIf iQty > iDaysLeft Then
                                        dr("Days") = iDaysLeft
                                        iDaysLeft = iQty - iDaysLeft
                                        packDt.AcceptChanges()
                                    Else
                                        dr("Days") = iDaysLeft
                                        iDaysLeft = 0
                                    End If
                                    ' Every first pass with a positive day count reaches here, so
                                    ' such rows are added to dTotBilAmt below and left enabled.
                                    bIsInclude = True
                                End If
                            End If


                            ' The line net is days times rent, for example 3 × 1500.00 = 4500.00.
                            dr("TotalNet") = FormatNumber(CDec(CDbl(dr("Days")) * CDbl(dr("Rent"))), decCount, , , TriState.False)


                            'tax and discount
                            dtCategoryWise = dBilBllObj.GetCategoryWiseDetl(dt.Rows(i)("RM_SLNO"), hidIpno.Value, dr("RT_CODE"), dr("OccupBy"), "")
                            If dtCategoryWise.Rows.Count > 0 Then

                                For k = 0 To dtCategoryWise.Rows.Count - 1
                                    roomrentdetl = New Cylaza.Mediware.CAS.Core.RoomRentdetlDto
                                    ' IIf evaluates both branches, which does no harm here. A null
                                    ' column becomes Nothing, and CDbl reads Nothing as 0, so a
                                    ' missing amount or percentage adds no discount.
                                    roomrentdetl.rpcscheme = IIf(IsDBNull(dtCategoryWise.Rows(k)("RPC_SCHEME")), Nothing, dtCategoryWise.Rows(k)("RPC_SCHEME"))
                                    roomrentdetl.rdnamount = IIf(IsDBNull(dtCategoryWise.Rows(k)("RDN_AMOUNT")), Nothing, dtCategoryWise.Rows(k)("RDN_AMOUNT"))
                                    roomrentdetl.discountperc = IIf(IsDBNull(dtCategoryWise.Rows(k)("RDN_DISCOUNTPER")), Nothing, dtCategoryWise.Rows(k)("RDN_DISCOUNTPER"))
                                    roomrentdetl.coperc = IIf(IsDBNull(dtCategoryWise.Rows(k)("IP_COPAYMENTOER")), Nothing, dtCategoryWise.Rows(k)("IP_COPAYMENTOER"))
                                    roomrentdetl.Taxper = IIf(IsDBNull(dtCategoryWise.Rows(k)("RMN_TAXPER")), Nothing, dtCategoryWise.Rows(k)("RMN_TAXPER"))
                                    roomrentdetl.Taxsplitper = IIf(IsDBNull(dtCategoryWise.Rows(k)("RMN_TAXSPLITPER")), Nothing, dtCategoryWise.Rows(k)("RMN_TAXSPLITPER"))
                                    roomrentdetl.Taxonnet = IIf(IsDBNull(dtCategoryWise.Rows(k)("RMC_TAXONNET")), Nothing, dtCategoryWise.Rows(k)("RMC_TAXONNET"))

                                    Dim decTaxPer As Double = CDbl(roomrentdetl.Taxper)

                                    'discount
                                    Dim roomrent_Total As Double
                                    ' The discount base uses the row's own days, so each part of
                                    ' a split stay takes the discount of its days.
                                    roomrent_Total = CDbl(dr("Days")) * CDbl(roomrentdetl.rdnamount)

                                    ' With an insurance serial, hidCopaybased sets the order of
                                    ' copay and discount. Take a 1000.00 total with a 10% discount
                                    ' and 20% copay. "G" takes both from 1000 (discount 100, copay
                                    ' 200). "N" takes the discount first, then copay on the 900
                                    ' left (180). "D" takes copay first (200), then the discount
                                    ' on the 800 left (80), giving 920.
                                    If Not hidInsslno.Value = "" Then
                                        ' For a value other than "G", "N" or "D", none of the
                                        ' branches runs. discount and dNetAmount then keep what
                                        ' the previous detail row or room left in them.
                                        If hidCopaybased.Value = "G" Then

                                            'discount
                                            discount = roomrent_Total * CDbl(roomrentdetl.discountperc) / 100
                                            copayAmount = roomrent_Total * CDbl(roomrentdetl.coperc) / 100
                                            dNetAmount = (roomrent_Total - discount)
                                        ElseIf hidCopaybased.Value = "N" Then
                                            discount = roomrent_Total * CDbl(roomrentdetl.discountperc) / 100
                                            dNetAmount = (roomrent_Total - discount)
                                            copayAmount = dNetAmount * CDbl(roomrentdetl.coperc) / 100
                                        ElseIf hidCopaybased.Value = "D" Then
                                            'copay
                                            copayAmount = roomrent_Total * CDbl(roomrentdetl.coperc) / 100

                                            'discount
                                            discount = (roomrent_Total - copayAmount) * CDbl(roomrentdetl.discountperc) / 100
                                            dNetAmount = (roomrent_Total - discount)
                                        End If
                                    Else
                                        ' Without an insurance serial the amounts are worked out
                                        ' as in mode "G".
                                        discount = roomrent_Total * CDbl(roomrentdetl.discountperc) / 100
                                        copayAmount = roomrent_Total * CDbl(roomrentdetl.coperc) / 100
                                        dNetAmount = (roomrent_Total - discount)
                                    End If

                                    ' Tax is taken on the amount after discount when Taxonnet is
                                    ' "Y", else on the whole amount.
                                    dTaxAMount = IIf(roomrentdetl.Taxonnet = "Y", dNetAmount, roomrent_Total) * decTaxPer / 100
                                    ' Tax and discount accumulate across the detail rows of this
                                    ' pass only, because both sums were cleared when the pass
                                    ' began.
                                    rowTax += dTaxAMount
                                    partdiscount += discount
                                Next
                            End If

                            ' Both sums are formatted with decCount decimals and no group digits,
                            ' like Rent and TotalNet, so Val and CDbl can read them back.
                            dr("TotalTax") = FormatNumber(rowTax, decCount, , , TriState.False)
                            dr("Discount") = FormatNumber(partdiscount, decCount, , , TriState.False)

                            ' Rows already billed under this package are coloured and summed into
                            ' dTotAppAmt as already applied. Every row that is matched or included
                            ' adds to dTotBilAmt.
                            If sRowPkCode = sPkCode Or bIsInclude Then
                                If sRowPkCode = sPkCode Then
                                    ' Colour "Y" and status "Y" mark rows already billed under
                                    ' this package. A row included only by matching gets status
                                    ' "N" and an empty package code here, but stays enabled.
                                    dr("Pkc_Color") = "Y"
                                    dTotAppAmt = dTotAppAmt + Val(dr("TotalNet"))

                                    dr("Pkc_Status") = "Y"
                                    dr("Pkc_Enable") = "Y"
                                    dr("Pk_Code") = sPkCode
                                Else
                                    dr("Pkc_Color") = "N"
                                    dr("Pkc_Status") = "N"
                                    dr("Pkc_Enable") = "Y"
                                    dr("Pk_Code") = ""
                                End If

                                ' Split rows cannot be split again, and a row needs more than one
                                ' day before it can be split.
                                dr("Rmc_Enable") = IIf(dr("Rmc_Split") = "Y", "N", IIf(Val(dr("Days")) > 1, "Y", "N"))

                                dTotBilAmt = dTotBilAmt + Val(dr("TotalNet"))
                                ' Cleared so the next pass or room starts unmatched.
                                bIsInclude = False
                            Else
                                ' Any row left outside the package stops the header include box
                                ' from being ticked.
                                bIsAllIncluded = False
                                dr("Pkc_Color") = "N"
                                dr("Pk_Code") = sRowPkCode

                                dr("Pkc_Status") = "N"
                                ' A row carrying another package's code is disabled; one with no
                                ' package code can still be included.
                                dr("Pkc_Enable") = IIf(dr("Pk_Code") = "", "Y", "N")

                                If dr("Pkc_Enable") = "Y" Then
                                    dr("Rmc_Enable") = IIf(dr("Rmc_Split") = "Y", "N", IIf(Val(dr("Days")) > 1, "Y", "N"))
                                Else
                                    dr("Rmc_Enable") = "N"
                                End If

                            End If


                            ' Every room row carries the package mode taken from the parameter
                            ' row.
                            dr("Rmc_Packagemode") = packagemode

                            ' Rows are added in pass order, so the parts of a split stay appear as
                            ' consecutive rows with consecutive Slno values.
                            roomdt.Rows.Add(dr)
                            iSlno = iSlno + 1
                        Loop While bIsSplit
                        tot = tot + discountamount

                    Next
                    ' Rebinding replaces every room item. Include and split choices shown in the
                    ' old items give way to the state computed here.
                    rptRomDetl.DataSource = roomdt
                    rptRomDetl.DataBind()

                    If bIsAllIncluded = True Then
                        ' Controls(0) is the header item, so the header template must hold
                        ' chkRomInclude. The box is ticked only when every row was included.
                        CType(rptRomDetl.Controls(0).FindControl("chkRomInclude"), HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If
            'rent

            iSlno = 0
            ' Flags are reset between sections so that a split, match or excluded row in one
            ' section cannot affect the next.
            bIsSplit = False
            bIsInclude = False
            bIsAllIncluded = True

            'Svc
            If sMode = "" Or sMode = "SVR" Then
                Dim svcdt As New DataTable
                svcdt.Columns.Add("Slno")
                svcdt.Columns.Add("BillDate")
                svcdt.Columns.Add("BillNo")
                svcdt.Columns.Add("BillslNo")
                svcdt.Columns.Add("Itemcode")
                svcdt.Columns.Add("Item")
                svcdt.Columns.Add("Category")
                svcdt.Columns.Add("Progroup")
                svcdt.Columns.Add("Qty")
                svcdt.Columns.Add("Gross")
                svcdt.Columns.Add("Discount")
                svcdt.Columns.Add("Net")
                svcdt.Columns.Add("Pk_Code")
                svcdt.Columns.Add("Pkc_Status")
                svcdt.Columns.Add("Pkc_Enable")
                svcdt.Columns.Add("Pkc_Color")

                _genFun.ConvertToDate(txtSvcFrom.Value, dtSvcFrom, "dd/MM/yyyy")
                _genFun.ConvertToDate(txtSvcTo.Value, dtSvcTo, "dd/MM/yyyy")

                ' Package entries of type "SVR" give an item code (Pd_Code), a remaining quantity
                ' and a valid date range for each covered service.
                dt = dBilBllObj.GetPackageBillingDetails(hidIpno.Value, "SVR", dtSvcFrom, dtSvcTo)
                packDt = dBilBllObj.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "SVR")
                packDt.Columns("Qty").ReadOnly = False

                If dt.Rows.Count > 0 Then
                    For i = 0 To dt.Rows.Count - 1
                        dr = svcdt.NewRow
                        ' Val returns a Double, so a fractional quantity is rounded to even when
                        ' stored in the Integer iQty.
                        iQty = Val(dt.Rows(i)("Qty"))
                        dr("Slno") = iSlno + 1
                        dr("BillDate") = dt.Rows(i)("Billdate")
                        dr("BillNo") = dt.Rows(i)("Billno")
                        dr("Billslno") = dt.Rows(i)("Billslno")
                        dr("Itemcode") = dt.Rows(i)("Itemcode")
                        dr("Item") = dt.Rows(i)("Item")
                        dr("Category") = dt.Rows(i)("Category")
                        dr("Progroup") = dt.Rows(i)("Progroup")
                        dr("Qty") = iQty
                        dBillRate = Val(dt.Rows(i)("Rate"))
                        dBillDis = Val(dt.Rows(i)("Discount"))
                        sRowPkCode = IIf(IsDBNull(dt.Rows(i)("Pk_Code")), "", dt.Rows(i)("Pk_Code"))

                        ' No count check is needed: with no package entries the loop body never
                        ' runs and the row stays unmatched.
                        If (sRowPkCode = "" Or sRowPkCode = sPkCode) And bIsPkInclude = True Then

                            For s = 0 To packDt.Rows.Count - 1
                                ' This is the quantity still left on the entry after earlier rows
                                ' drew on it.
                                iPackQty = packDt.Rows(s)("Qty")
                                sStartDate = packDt.Rows(s)("St_Date")
                                sEndDate = packDt.Rows(s)("End_Date")
                                _genFun.ConvertToDate(sStartDate, pkStartdt, "dd/MM/yyyy")
                                _genFun.ConvertToDate(sEndDate, pkEnddt, "dd/MM/yyyy")
                                sBillDate = dt.Rows(i)("Billdate")
                                _genFun.ConvertToDate(sBillDate, dBillDate, "dd/MM/yyyy")

                                ' Package quantity is used up row by row, so the order of the bill
                                ' rows decides which lines fall inside the package. A bill date on
                                ' the start or end date counts as inside.
                                If (packDt.Rows(s)("Pd_Code") = dt.Rows(i)("Itemcode")) And dBillDate >= pkStartdt And dBillDate <= pkEnddt And iPackQty > 0 Then
                                    ' The row keeps its full quantity and is included; only the
                                    ' package's remaining quantity is capped at 0.
                                    If (iQty > iPackQty) Then
                                        dr("Qty") = iQty
                                        packDt.Rows(s)("Qty") = 0

                                        iQty = iQty - iPackQty
                                        packDt.AcceptChanges()
                                        bIsSplit = True
                                    ElseIf (iPackQty > iQty) Then
                                        dr("Qty") = iQty
                                        packDt.Rows(s)("Qty") = iPackQty - iQty
                                        packDt.AcceptChanges()
                                    Else
                                        dr("Qty") = iQty
                                        packDt.Rows(s)("Qty") = 0
                                        packDt.AcceptChanges()
                                    End If
                                    bIsInclude = True
                                    Exit For
                                End If

                            Next

                        End If

                        ' Gross is quantity times rate, and the bill discount is a flat amount: 3
                        ' × 250.00 = 750.00, less 50.00, gives 700.00.
                        dr("Gross") = FormatNumber(Val(dr("Qty")) * dBillRate, decCount, , , TriState.False)
                        dr("Discount") = FormatNumber(Val(dBillDis), decCount, , , TriState.False)
                        dr("Net") = FormatNumber((Val(dr("Qty")) * dBillRate) - dBillDis, decCount, , , TriState.False)

                        ' Unlike rooms, a service row included by matching also takes the current
                        ' package code and status "Y". Only rows that already carried the code are
                        ' coloured and added to dTotAppAmt.
                        If sRowPkCode = sPkCode Or bIsInclude = True Then
                            If sRowPkCode = sPkCode Then
                                dr("Pkc_Color") = "Y"
                                dTotAppAmt = dTotAppAmt + Val(dr("Net"))
                            End If
                            dr("Pk_Code") = sPkCode
                            dr("Pkc_Status") = "Y"
                            dr("Pkc_Enable") = "Y"
                            dTotBilAmt = dTotBilAmt + Val(dr("Net"))
                            bIsInclude = False
                        Else
                            bIsAllIncluded = False
                            dr("Pkc_Color") = "N"
                            dr("Pk_Code") = sRowPkCode
                            dr("Pkc_Status") = "N"
                            ' A row tagged with another package is shown disabled; an untagged row
                            ' can still be included by hand.
                            dr("Pkc_Enable") = IIf(dr("Pk_Code") = "", "Y", "N")
                        End If

                        svcdt.Rows.Add(dr)
                        iSlno = iSlno + 1
                    Next

                    rptSvcDetl.DataSource = svcdt
                    rptSvcDetl.DataBind()

                    ' Both header boxes are ticked only when no row was left out; otherwise they
                    ' keep their template state.
                    If bIsAllIncluded = True Then
                        CType(rptSvcDetl.Controls(0).FindControl("chkSvcInclude"), HtmlInputCheckBox).Checked = True
                        CType(rptSvcDetl.Controls(0).FindControl("chkNewSvcInclude"), HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If

            iSlno = 0
            bIsSplit = False
            bIsInclude = False
            bIsAllIncluded = True

            'vst
            If sMode = "" Then
                Dim vstdt As New DataTable

                vstdt.Columns.Add("Slno")
                vstdt.Columns.Add("BillDate")
                vstdt.Columns.Add("BillSlno")
                vstdt.Columns.Add("VisitType")
                vstdt.Columns.Add("Doctor")
                vstdt.Columns.Add("Gross")
                vstdt.Columns.Add("Discount")
                vstdt.Columns.Add("Net")
                vstdt.Columns.Add("Pk_Code")
                vstdt.Columns.Add("Pkc_Status")
                vstdt.Columns.Add("Pkc_Color")
                vstdt.Columns.Add("Pkc_Enable")

                ' Visits, like surgeries, are fetched without a date range, with Date.MinValue
                ' passed for both ends.
                dt = dBilBllObj.GetPackageBillingDetails(hidIpno.Value, "VST", Date.MinValue, Date.MinValue)
                packDt = dBilBllObj.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "VST")
                packDt.Columns("Qty").ReadOnly = False

                If dt.Rows.Count > 0 Then

                    For i = 0 To dt.Rows.Count - 1
                        dr = vstdt.NewRow
                        ' The visit quantity is used only in the comparison with the package
                        ' quantity during matching.
                        iQty = Val(dt.Rows(i)("Qty"))
                        dr("Slno") = i + 1
                        dr("BillDate") = dt.Rows(i)("Billdate")
                        dr("Billslno") = dt.Rows(i)("Billslno")
                        dr("VisitType") = dt.Rows(i)("Visittype")
                        dr("Doctor") = dt.Rows(i)("Doctor")
                        ' Visit amounts are taken as stored and only reformatted; matching never
                        ' changes them.
                        dr("Gross") = FormatNumber(Val(dt.Rows(i)("Gross")), decCount, , , TriState.False)
                        dr("Discount") = FormatNumber(Val(dt.Rows(i)("Discount")), decCount, , , TriState.False)
                        dr("Net") = FormatNumber(Val(dt.Rows(i)("Net")), decCount, , , TriState.False)


                        sRowPkCode = IIf(IsDBNull(dt.Rows(i)("Pk_Code")), "", dt.Rows(i)("Pk_Code"))
                        If (sRowPkCode = "" Or sRowPkCode = sPkCode) And bIsPkInclude = True Then

                            For s = 0 To packDt.Rows.Count - 1
                                iPackQty = packDt.Rows(s)("Qty")
                                sStartDate = packDt.Rows(s)("St_Date")
                                sEndDate = packDt.Rows(s)("End_Date")
                                _genFun.ConvertToDate(sStartDate, pkStartdt, "dd/MM/yyyy")
                                _genFun.ConvertToDate(sEndDate, pkEnddt, "dd/MM/yyyy")
                                sBillDate = dt.Rows(i)("Billdate")
                                _genFun.ConvertToDate(sBillDate, dBillDate, "dd/MM/yyyy")

                                If (packDt.Rows(s)("Pd_Code") = dt.Rows(i)("Itemcode")) And dBillDate >= pkStartdt And dBillDate <= pkEnddt And iPackQty > 0 Then
                                    ' When the visit quantity exceeds what the entry has left, the
                                    ' entry's quantity is left as it is. Otherwise the entry is
                                    ' set to 0, and later visits with the same code can no longer
                                    ' match it.
                                    If (iQty > iPackQty) Then
                                    Else
                                        packDt.Rows(s)("Qty") = 0
                                        packDt.AcceptChanges()
                                    End If
                                    ' Either way the visit counts as matched and is marked as in
                                    ' the package below.
                                    bIsInclude = True
                                    Exit For
                                End If

                            Next

                        End If
                        If sRowPkCode = sPkCode Or bIsInclude = True Then
                            If sRowPkCode = sPkCode Then
                                dr("Pkc_Color") = "Y"
                                dTotAppAmt = dTotAppAmt + Val(dr("Net"))
                            End If
                            dr("Pk_Code") = sPkCode
                            dr("Pkc_Status") = "Y"
                            dr("Pkc_Enable") = "Y"
                            dTotBilAmt = dTotBilAmt + Val(dr("Net"))
                            bIsInclude = False
                        Else
                            bIsAllIncluded = False
                            dr("Pkc_Color") = "N"
                            dr("Pk_Code") = sRowPkCode
                            dr("Pkc_Status") = "N"
                            dr("Pkc_Enable") = IIf(dr("Pk_Code") = "", "Y", "N")
                        End If

                        vstdt.Rows.Add(dr)
                    Next

                    rptVstDetl.DataSource = vstdt
                    rptVstDetl.DataBind()

                    If bIsAllIncluded = True Then
                        CType(rptVstDetl.Controls(0).FindControl("chkVstInclude"), HtmlInputCheckBox).Checked = True
                        CType(rptVstDetl.Controls(0).FindControl("chkNewVstInclude"), HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If

            iSlno = 0
            bIsSplit = False
            bIsInclude = False
            bIsAllIncluded = True

            'Bill
            If sMode = "" Or sMode = "BIL" Then
                Dim Billdt As New DataTable

                Billdt.Columns.Add("Slno")
                Billdt.Columns.Add("BillDate")
                Billdt.Columns.Add("BillNo")
                Billdt.Columns.Add("Billslno")
                Billdt.Columns.Add("Billcnt")
                Billdt.Columns.Add("Itemcode")
                Billdt.Columns.Add("Item")
                Billdt.Columns.Add("Category")
                Billdt.Columns.Add("Progroup")
                Billdt.Columns.Add("Qty")
                Billdt.Columns.Add("Gross")
                Billdt.Columns.Add("Discount")
                Billdt.Columns.Add("Net")
                Billdt.Columns.Add("Pk_Code")
                Billdt.Columns.Add("Pkc_Status")
                Billdt.Columns.Add("Pkc_Color")
                Billdt.Columns.Add("Pkc_Enable")

                iSlno = 0

                _genFun.ConvertToDate(txtBilFrom.Value, dtBilFrom, "dd/MM/yyyy")
                _genFun.ConvertToDate(txtBilTo.Value, dtBilTo, "dd/MM/yyyy")

                dt = dBilBllObj.GetPackageBillingDetails(hidIpno.Value, "BIL", dtBilFrom, dtBilTo)
                packDt = dBilBllObj.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "BIL")
                packDt.Columns("Qty").ReadOnly = False

                If dt.Rows.Count > 0 Then
                    For i = 0 To dt.Rows.Count - 1
                        ' The billed quantity is assigned straight from the column through
                        ' implicit conversion, without Val.
                        iQty = dt.Rows(i)("Qty")
                        dr = Billdt.NewRow
                        dr("Slno") = iSlno + 1
                        dr("BillDate") = dt.Rows(i)("Billdate")
                        dr("BillNo") = dt.Rows(i)("Billno")
                        dr("Billslno") = dt.Rows(i)("Billslno")
                        dr("Billcnt") = dt.Rows(i)("Billcnt")
                        dr("Itemcode") = dt.Rows(i)("Itemcode")
                        dr("Item") = dt.Rows(i)("Item")
                        dr("Category") = dt.Rows(i)("Category")
                        dr("Progroup") = dt.Rows(i)("Progroup")
                        dBillRate = Val(dt.Rows(i)("Rate"))
                        dBillDis = Val(dt.Rows(i)("Discount"))
                        sRowPkCode = IIf(IsDBNull(dt.Rows(i)("Pk_Code")), "", dt.Rows(i)("Pk_Code"))

                        If (sRowPkCode = "" Or sRowPkCode = sPkCode) And bIsPkInclude = True Then

                            For s = 0 To packDt.Rows.Count - 1
                                ' A null package quantity counts as 0.
                                iPackQty = IIf(IsDBNull(packDt.Rows(s)("Qty")), 0, packDt.Rows(s)("Qty"))
                                sStartDate = packDt.Rows(s)("St_Date")
                                sEndDate = packDt.Rows(s)("End_Date")
                                _genFun.ConvertToDate(sStartDate, pkStartdt, "dd/MM/yyyy")
                                _genFun.ConvertToDate(sEndDate, pkEnddt, "dd/MM/yyyy")
                                sBillDate = dt.Rows(i)("Billdate")
                                _genFun.ConvertToDate(sBillDate, dBillDate, "dd/MM/yyyy")


                                ' With procedures included, a package row needs quantity left.
                                ' With them excluded, a row whose quantity is already 0 still
                                ' matches.
                                If bIsIncludeProc = True Then
                                    ' Included procedures follow the service quantity rule. For
                                    ' example, 4 billed against 3 left keeps all 4 on the row and
                                    ' empties the entry.
                                    If (packDt.Rows(s)("Pd_Code") = dt.Rows(i)("Itemcode")) And dBillDate >= pkStartdt And dBillDate <= pkEnddt And iPackQty > 0 Then
                                        If (iQty > iPackQty) Then
                                            dr("Qty") = iQty
                                            packDt.Rows(s)("Qty") = 0
                                            iQty = iQty - iPackQty
                                            packDt.AcceptChanges()
                                            bIsSplit = True
                                        ElseIf (iPackQty > iQty) Then
                                            dr("Qty") = iQty
                                            packDt.Rows(s)("Qty") = iPackQty - iQty
                                            packDt.AcceptChanges()
                                        Else
                                            dr("Qty") = iQty
                                            packDt.Rows(s)("Qty") = 0
                                            packDt.AcceptChanges()
                                        End If
                                        bIsInclude = True
                                        Exit For
                                    End If
                                Else
                                    ' With procedures excluded, any entry whose quantity is not
                                    ' negative matches on code and date, including one already
                                    ' used up.
                                    If (packDt.Rows(s)("Pd_Code") = dt.Rows(i)("Itemcode")) And dBillDate >= pkStartdt And dBillDate <= pkEnddt And iPackQty >= 0 Then
                                        If (iQty > iPackQty) Then
                                            dr("Qty") = iQty
                                            packDt.Rows(s)("Qty") = 0
                                            iQty = iQty - iPackQty
                                            packDt.AcceptChanges()
                                            bIsSplit = True
                                        ElseIf (iPackQty > iQty) Then
                                            dr("Qty") = iQty
                                            packDt.Rows(s)("Qty") = iPackQty - iQty
                                            packDt.AcceptChanges()
                                        Else
                                            dr("Qty") = iQty
                                            packDt.Rows(s)("Qty") = 0
                                            packDt.AcceptChanges()
                                        End If
                                        bIsInclude = True
                                        Exit For
                                    End If
                                End If
                            Next

                        End If
                        ' Rows that matched set Qty above; all others show the billed quantity.
                        If bIsInclude = False Then
                            dr("Qty") = iQty
                        End If

                        ' Gross and Net come from the row's Qty, the rate and the flat bill
                        ' discount. For example, 2 × 400.00 − 0.00 gives 800.00.
                        dr("Gross") = FormatNumber(Val(dr("Qty")) * dBillRate, decCount, , , TriState.False)
                        dr("Discount") = FormatNumber(Val(dBillDis), decCount, , , TriState.False)
                        dr("Net") = FormatNumber((Val(dr("Qty")) * dBillRate) - dBillDis, decCount, , , TriState.False)
                        ' With procedures excluded and matching on, the marking is reversed. Rows
                        ' that matched a package item, or already carry this package, are shown
                        ' outside it. Unmatched rows are marked as this package and added to
                        ' dTotBilAmt. dTotAppAmt is not touched on this path.
                        If bIsIncludeProc = False And bIsPkInclude = True Then
                            If ((sRowPkCode = sPkCode Or bIsInclude = True)) Then
                                bIsAllIncluded = False
                                dr("Pkc_Color") = "N"
                                dr("Pk_Code") = sRowPkCode
                                dr("Pkc_Status") = "N"
                                dr("Pkc_Enable") = IIf(dr("Pk_Code") = "", "Y", "N")
                                bIsInclude = False
                            Else
                                dr("Pkc_Color") = "Y"
                                dr("Pk_Code") = sPkCode
                                dr("Pkc_Status") = "Y"
                                dr("Pkc_Enable") = "Y"
                                dTotBilAmt = dTotBilAmt + Val(dr("Net"))
                            End If
                        Else
                            ' With procedures included, or with matching off, marking follows the
                            ' same rule as services.
                            If (sRowPkCode = sPkCode Or bIsInclude = True) Then
                                If sRowPkCode = sPkCode Then
                                    dr("Pkc_Color") = "Y"
                                    dTotAppAmt = dTotAppAmt + Val(dr("Net"))
                                End If
                                dr("Pk_Code") = sPkCode
                                dr("Pkc_Status") = "Y"
                                dr("Pkc_Enable") = "Y"
                                dTotBilAmt = dTotBilAmt + Val(dr("Net"))
                                bIsInclude = False
                            Else
                                bIsAllIncluded = False
                                dr("Pkc_Color") = "N"
                                dr("Pk_Code") = sRowPkCode
                                dr("Pkc_Status") = "N"
                                dr("Pkc_Enable") = IIf(dr("Pk_Code") = "", "Y", "N")
                            End If
                        End If
                        Billdt.Rows.Add(dr)
                        iSlno = iSlno + 1
                    Next

                    rptBillDetl.DataSource = Billdt
                    rptBillDetl.DataBind()

                    If bIsAllIncluded = True Then
                        CType(rptBillDetl.Controls(0).FindControl("chkBillInclude"), HtmlInputCheckBox).Checked = True
                        CType(rptBillDetl.Controls(0).FindControl("chknewBillInclude"), HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If

            iSlno = 0
            bIsSplit = False
            bIsInclude = False
            bIsAllIncluded = True


            'PHB
            If sMode = "" Or sMode = "PHB" Then
                Dim Phbdt As New DataTable

                Phbdt.Columns.Add("Slno")
                Phbdt.Columns.Add("BillDate")
                Phbdt.Columns.Add("BillNo")
                Phbdt.Columns.Add("Billslno")
                Phbdt.Columns.Add("Billcnt")
                Phbdt.Columns.Add("Itemcode")
                Phbdt.Columns.Add("Item")
                Phbdt.Columns.Add("Category")
                Phbdt.Columns.Add("OnAdvice")
                Phbdt.Columns.Add("BatchNo")
                Phbdt.Columns.Add("Doctype")
                Phbdt.Columns.Add("Itc_Slno")
                Phbdt.Columns.Add("Itc_Docno")
                Phbdt.Columns.Add("Qty")
                Phbdt.Columns.Add("Loose")
                Phbdt.Columns.Add("Gross")
                Phbdt.Columns.Add("Discount")
                Phbdt.Columns.Add("Net")
                Phbdt.Columns.Add("Pk_Code")
                Phbdt.Columns.Add("Pkc_Status")
                Phbdt.Columns.Add("Pkc_Enable")
                Phbdt.Columns.Add("Pkc_Color")
                Phbdt.Columns.Add("Phc_Name")

                _genFun.ConvertToDate(txtPhbFrom.Value, dtPhbFrom, "dd/MM/yyyy")
                _genFun.ConvertToDate(txtPhbTo.Value, dtPhbTo, "dd/MM/yyyy")

                dt = dBilBllObj.GetPackageBillingDetails(hidIpno.Value, "PHB", dtPhbFrom, dtPhbTo)
                packDt = dBilBllObj.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "PHB")
                packDt.Columns("Qty").ReadOnly = False

                If dt.Rows.Count > 0 Then
                    For i = 0 To dt.Rows.Count - 1
                        dr = Phbdt.NewRow
                        iQty = Val(dt.Rows(i)("Qty"))
                        dr("Slno") = iSlno + 1
                        dr("BillDate") = dt.Rows(i)("Billdate")
                        dr("BillNo") = dt.Rows(i)("Billno")
                        dr("Billslno") = dt.Rows(i)("Billslno")
                        dr("Itemcode") = dt.Rows(i)("Itemcode")
                        dr("Item") = dt.Rows(i)("Item")
                        dr("Category") = dt.Rows(i)("Category")
                        dr("OnAdvice") = dt.Rows(i)("OnAdvice")
                        dr("BatchNo") = dt.Rows(i)("Batchno")
                        dr("Doctype") = dt.Rows(i)("Doctype")
                        dr("Itc_Slno") = dt.Rows(i)("Itc_Slno")
                        dr("Itc_Docno") = dt.Rows(i)("Itc_Docno")
                        ' The displayed quantity is the source value itself, while iQty holds its
                        ' Val reading for matching.
                        dr("Qty") = dt.Rows(i)("Qty")
                        dr("Loose") = dt.Rows(i)("Loose")
                        ' Amounts are taken as stored. Pharmacy matching changes only the package
                        ' entry's quantity, never the row's Qty or amounts.
                        dr("Gross") = FormatNumber(Val(dt.Rows(i)("Gross")), decCount, , , TriState.False)
                        dr("Discount") = FormatNumber(Val(dt.Rows(i)("Discount")), decCount, , , TriState.False)
                        dr("Net") = FormatNumber(Val(dt.Rows(i)("Net")), decCount, , , TriState.False)
                        dr("Phc_Name") = dt.Rows(i)("Phc_Name")

                        sRowPkCode = IIf(IsDBNull(dt.Rows(i)("Pk_Code")), "", dt.Rows(i)("Pk_Code"))
                        If (sRowPkCode = "" Or sRowPkCode = sPkCode) And bIsPkInclude = True Then

                            For s = 0 To packDt.Rows.Count - 1
                                iPackQty = IIf(IsDBNull(packDt.Rows(s)("Qty")), 0, packDt.Rows(s)("Qty"))
                                sStartDate = packDt.Rows(s)("St_Date")
                                sEndDate = packDt.Rows(s)("End_Date")
                                _genFun.ConvertToDate(sStartDate, pkStartdt, "dd/MM/yyyy")
                                _genFun.ConvertToDate(sEndDate, pkEnddt, "dd/MM/yyyy")
                                sBillDate = dt.Rows(i)("Billdate")
                                _genFun.ConvertToDate(sBillDate, dBillDate, "dd/MM/yyyy")

                                ' As for bills: with medicines included, a package row needs quantity left.
                                ' With them excluded, a row whose quantity is already 0 still matches.
                                If (packDt.Rows(s)("Pd_Code") = dt.Rows(i)("Itemcode")) And dBillDate >= pkStartdt And dBillDate <= pkEnddt And iPackQty >= IIf(bIsIncludeMed, 1, 0) Then

                                    If (iQty > iPackQty) Then

                                        packDt.Rows(s)("Qty") = 0
                                        iQty = iQty - iPackQty
                                        packDt.AcceptChanges()
                                        bIsSplit = True
                                    ElseIf (iPackQty > iQty) Then

                                        packDt.Rows(s)("Qty") = iPackQty - iQty
                                        packDt.AcceptChanges()
                                    Else

                                        packDt.Rows(s)("Qty") = 0
                                        packDt.AcceptChanges()
                                    End If
                                    bIsInclude = True
                                    Exit For

                                End If

                            Next

                        End If
                        ' This is the same reversal as for bills, applied to pharmacy when
                        ' medicines are excluded from the package.
                        If bIsIncludeMed = False And bIsPkInclude = True Then

                            If sRowPkCode = sPkCode Or bIsInclude = True Then

                                bIsAllIncluded = False
                                dr("Pkc_Color") = "N"
                                dr("Pk_Code") = sRowPkCode
                                dr("Pkc_Status") = "N"
                                dr("Pkc_Enable") = IIf(dr("Pk_Code") = "", "Y", "N")
                                bIsInclude = False
                            Else
                                dr("Pkc_Color") = "Y"
                                dr("Pk_Code") = sPkCode
                                dr("Pkc_Status") = "Y"
                                dr("Pkc_Enable") = "Y"
                                dTotBilAmt = dTotBilAmt + Val(dr("Net"))
                            End If
                        Else

                            ' With medicines included, or with matching off, marking follows the
                            ' same rule as services.
                            If (sRowPkCode = sPkCode Or bIsInclude = True) Then

                                If sRowPkCode = sPkCode Then
                                    dr("Pkc_Color") = "Y"
                                    dTotAppAmt = dTotAppAmt + Val(dr("Net"))
                                End If

                                dr("Pk_Code") = sPkCode
                                dr("Pkc_Status") = "Y"
                                dr("Pkc_Enable") = "Y"
                                dTotBilAmt = dTotBilAmt + Val(dr("Net"))
                                bIsInclude = False
                            Else
                                bIsAllIncluded = False
                                dr("Pkc_Color") = "N"
                                dr("Pk_Code") = sRowPkCode
                                dr("Pkc_Status") = "N"
                                dr("Pkc_Enable") = IIf(dr("Pk_Code") = "", "Y", "N")

                            End If
                        End If
                        Phbdt.Rows.Add(dr)
                        iSlno = iSlno + 1
                    Next

                    rptPhbDetl.DataSource = Phbdt
                    rptPhbDetl.DataBind()

                    If bIsAllIncluded = True Then
                        CType(rptPhbDetl.Controls(0).FindControl("chkPhbInclude"), HtmlInputCheckBox).Checked = True
                        CType(rptPhbDetl.Controls(0).FindControl("chkNewPhbInclude"), HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If

            iSlno = 0
            bIsSplit = False
            bIsInclude = False
            bIsAllIncluded = True

            'Sur
            If sMode = "" Then
                Dim Surdt As New DataTable

                Surdt.Columns.Add("Slno")
                Surdt.Columns.Add("BillDate")
                Surdt.Columns.Add("Billslno")
                Surdt.Columns.Add("Surgery")
                Surdt.Columns.Add("Gross")
                Surdt.Columns.Add("Discount")
                Surdt.Columns.Add("Net")
                Surdt.Columns.Add("Pk_Code")
                Surdt.Columns.Add("Pkc_Status")
                Surdt.Columns.Add("Pkc_Enable")
                Surdt.Columns.Add("Pkc_Color")

                dt = dBilBllObj.GetPackageBillingDetails(hidIpno.Value, "SUR", Date.MinValue, Date.MinValue)
                ' Qty is not made writable here because surgery matching never writes back to the
                ' package table.
                packDt = dBilBllObj.GetPackageMasterDetails(hidPkcode.Value, hidIpno.Value, "SUR")

                If dt.Rows.Count > 0 Then
                    For i = 0 To dt.Rows.Count - 1
                        iQty = 1
                        Do
                            dr = Surdt.NewRow
                            ' Visit and surgery rows are numbered from the source index, not from
                            ' iSlno.
                            dr("Slno") = i + 1
                            dr("BillDate") = dt.Rows(i)("Billdate")
                            dr("Billslno") = dt.Rows(i)("Billslno")
                            dr("Surgery") = dt.Rows(i)("Surgery")
                            dBillRate = Val(dt.Rows(i)("Gross"))
                            dBillDis = Val(dt.Rows(i)("Discount"))
                            sRowPkCode = IIf(IsDBNull(dt.Rows(i)("Pk_Code")), "", dt.Rows(i)("Pk_Code"))

                            If (sRowPkCode = "" Or sRowPkCode = sPkCode) And bIsPkInclude = True Then
                                For s = 0 To packDt.Rows.Count - 1
                                    ' Surgery matching ignores package quantity. iPackQty is fixed
                                    ' at 1, so the code and date range alone decide, and one
                                    ' package row can cover any number of surgeries.
                                    iPackQty = 1
                                    sStartDate = packDt.Rows(s)("St_Date")
                                    sEndDate = packDt.Rows(s)("End_Date")
                                    _genFun.ConvertToDate(sStartDate, pkStartdt, "dd/MM/yyyy")
                                    _genFun.ConvertToDate(sEndDate, pkEnddt, "dd/MM/yyyy")
                                    sBillDate = dt.Rows(i)("Billdate")
                                    _genFun.ConvertToDate(sBillDate, dBillDate, "dd/MM/yyyy")

                                    ' Surgeries match on Sr_Code, not Pd_Code, within the entry's
                                    ' date range.
                                    If (packDt.Rows(s)("Sr_Code") = dt.Rows(i)("Sr_Code")) And dBillDate >= pkStartdt And dBillDate <= pkEnddt And iPackQty > 0 Then
                                        bIsInclude = True
                                        Exit For
                                    End If
                                Next
                            End If
                            ' Surgery amounts are taken as stored and only reformatted.
                            dr("Gross") = FormatNumber(Val(dt.Rows(i)("Gross")), decCount, , , TriState.False)
                            dr("Discount") = FormatNumber(Val(dt.Rows(i)("Discount")), decCount, , , TriState.False)
                            dr("Net") = FormatNumber(Val(dt.Rows(i)("Net")), decCount, , , TriState.False)

                            If sRowPkCode = sPkCode Or bIsInclude = True Then
                                If sRowPkCode = sPkCode Then
                                    dr("Pkc_Color") = "Y"
                                    dTotAppAmt = dTotAppAmt + Val(dr("Net"))
                                End If
                                dr("Pk_Code") = sPkCode
                                dr("Pkc_Status") = "Y"
                                dr("Pkc_Enable") = "Y"
                                dTotBilAmt = dTotBilAmt + Val(dr("Net"))
                                bIsInclude = False
                            Else
                                bIsAllIncluded = False
                                dr("Pkc_Color") = "N"
                                dr("Pk_Code") = sRowPkCode
                                dr("Pkc_Status") = "N"
                                dr("Pkc_Enable") = IIf(dr("Pk_Code") = "", "Y", "N")
                            End If

                            Surdt.Rows.Add(dr)
                            iSlno = iSlno + 1
                            ' bIsSplit is reset before this section and never set inside it, so
                            ' each surgery adds one row.
                            If bIsSplit = False Then Exit Do
                            bIsSplit = False
                        Loop
                    Next

                    rptSurDetl.DataSource = Surdt
                    rptSurDetl.DataBind()

                    If bIsAllIncluded = True Then
                        CType(rptSurDetl.Controls(0).FindControl("chkSurInclude"), HtmlInputCheckBox).Checked = True
                        CType(rptSurDetl.Controls(0).FindControl("chkNewSurInclude"), HtmlInputCheckBox).Checked = True
                    End If
                End If
            End If

            bIsSplit = False
            ' Totals are stored only on a full load. hidTotAppamount feeds the "0" test at the top
            ' of the next load.
            If sMode = "" Then
                ' On an "SVR", "BIL" or "PHB" reload these fields are not rewritten. They keep the
                ' totals of the last full load even though that section's rows were rebuilt, and
                ' txtAppAmount always shows the same total as hidTotAmount.
                hidTotAmount.Value = FormatNumber(dTotBilAmt, decCount, , , TriState.False)
                txtAppAmount.Value = FormatNumber(dTotBilAmt, decCount, , , TriState.False)
                hidTotAppamount.Value = FormatNumber(dTotAppAmt, decCount, , , TriState.False)
            End If

            'packg mode
            Dim totDiscount As Double = 0.0

            If sMode = "ROM" Or sMode = "" Then
                ' Each mode sets the display of all six grids, six total panels and three info
                ' panels, so exactly one section is visible afterwards. A full load ends with the
                ' room section showing.
                BillMainRom.Style.Add("display", "block")
                BillMainSvc.Style.Add("display", "none")
                BillMainVst.Style.Add("display", "none")
                BillMainBill.Style.Add("display", "none")
                BillMainPhb.Style.Add("display", "none")
                BillMainSur.Style.Add("display", "none")

                BillTotRom.Style.Add("display", "block")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")

                divSvcInfo.Style.Add("display", "none")
                divBilInfo.Style.Add("display", "none")
                divPhbInfo.Style.Add("display", "none")

                ' Totals are read back from each item's hidNet, hidGross and hidDiscount fields,
                ' so every item template must hold them. Val stops at the first character it
                ' cannot read as a number.
                For idx = 0 To rptRomDetl.Items.Count - 1
                    tNetAmt = tNetAmt + Val(CType(rptRomDetl.Items(idx).FindControl("hidNet"), HtmlInputHidden).Value)
                    tGrossAmt = tGrossAmt + Val(CType(rptRomDetl.Items(idx).FindControl("hidGross"), HtmlInputHidden).Value)
                    totDiscount = totDiscount + Val(CType(rptRomDetl.Items(idx).FindControl("hidDiscount"), HtmlInputHidden).Value)
                Next

                ' Only the room totals are written on a full load. The other sections' totals are
                ' filled only when their own mode is passed.
                txtRomGross.Value = FormatNumber(tGrossAmt, decCount, , , TriState.False)
                txtRomDiscount.Value = FormatNumber(totDiscount, decCount, , , TriState.False)
                txtRomNet.Value = FormatNumber(tNetAmt, decCount, , , TriState.False)
            End If

            ' For "SVR" the service rows were rebuilt earlier in this call, so these sums reflect
            ' the fresh matching.
            If sMode = "SVR" Then
                BillMainRom.Style.Add("display", "none")
                BillMainSvc.Style.Add("display", "block")
                BillMainVst.Style.Add("display", "none")
                BillMainBill.Style.Add("display", "none")
                BillMainPhb.Style.Add("display", "none")
                BillMainSur.Style.Add("display", "none")

                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "block")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")

                divSvcInfo.Style.Add("display", "block")
                divBilInfo.Style.Add("display", "none")
                divPhbInfo.Style.Add("display", "none")

                ' Reset so that nothing from another section's sums is added in.
                tNetAmt = 0.0
                tGrossAmt = 0.0
                totDiscount = 0.0
                For idx = 0 To rptSvcDetl.Items.Count - 1
                    tNetAmt = tNetAmt + Val(CType(rptSvcDetl.Items(idx).FindControl("hidNet"), HtmlInputHidden).Value)
                    tGrossAmt = tGrossAmt + Val(CType(rptSvcDetl.Items(idx).FindControl("hidGross"), HtmlInputHidden).Value)
                    totDiscount = totDiscount + Val(CType(rptSvcDetl.Items(idx).FindControl("hidDiscount"), HtmlInputHidden).Value)
                Next

                txtSvcGross.Value = FormatNumber(tGrossAmt, decCount, , , TriState.False)
                txtSvcDiscount.Value = FormatNumber(totDiscount, decCount, , , TriState.False)
                txtSvcNet.Value = FormatNumber(tNetAmt, decCount, , , TriState.False)
            End If

            If sMode = "VST" Then
                BillMainRom.Style.Add("display", "none")
                BillMainSvc.Style.Add("display", "none")
                BillMainVst.Style.Add("display", "block")
                BillMainBill.Style.Add("display", "none")
                BillMainPhb.Style.Add("display", "none")
                BillMainSur.Style.Add("display", "none")

                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "block")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")

                divSvcInfo.Style.Add("display", "none")
                divBilInfo.Style.Add("display", "none")
                divPhbInfo.Style.Add("display", "none")

                tNetAmt = 0.0
                tGrossAmt = 0.0
                totDiscount = 0.0
                ' For "VST" nothing was rebound above, so these sums come from the rows already in
                ' the repeater.
                For idx = 0 To rptVstDetl.Items.Count - 1
                    tNetAmt = tNetAmt + Val(CType(rptVstDetl.Items(idx).FindControl("hidNet"), HtmlInputHidden).Value)
                    tGrossAmt = tGrossAmt + Val(CType(rptVstDetl.Items(idx).FindControl("hidGross"), HtmlInputHidden).Value)
                    totDiscount = totDiscount + Val(CType(rptVstDetl.Items(idx).FindControl("hidDiscount"), HtmlInputHidden).Value)
                Next

                txtVstGross.Value = FormatNumber(tGrossAmt, decCount, , , TriState.False)
                txtVstDiscount.Value = FormatNumber(totDiscount, decCount, , , TriState.False)
                txtVstNet.Value = FormatNumber(tNetAmt, decCount, , , TriState.False)
            End If

            ' For "BIL" the bill rows were rebuilt earlier in this call, so these sums reflect the
            ' fresh matching.
            If sMode = "BIL" Then
                BillMainRom.Style.Add("display", "none")
                BillMainSvc.Style.Add("display", "none")
                BillMainVst.Style.Add("display", "none")
                BillMainBill.Style.Add("display", "block")
                BillMainPhb.Style.Add("display", "none")
                BillMainSur.Style.Add("display", "none")

                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "block")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "none")

                divSvcInfo.Style.Add("display", "none")
                divBilInfo.Style.Add("display", "block")
                divPhbInfo.Style.Add("display", "none")

                tNetAmt = 0.0
                tGrossAmt = 0.0
                totDiscount = 0.0
                For idx = 0 To rptBillDetl.Items.Count - 1
                    tNetAmt = tNetAmt + Val(CType(rptBillDetl.Items(idx).FindControl("hidNet"), HtmlInputHidden).Value)
                    tGrossAmt = tGrossAmt + Val(CType(rptBillDetl.Items(idx).FindControl("hidGross"), HtmlInputHidden).Value)
                    totDiscount = totDiscount + Val(CType(rptBillDetl.Items(idx).FindControl("hidDiscount"), HtmlInputHidden).Value)
                Next

                txtBillGross.Value = FormatNumber(tGrossAmt, decCount, , , TriState.False)
                txtBillDiscount.Value = FormatNumber(totDiscount, decCount, , , TriState.False)
                txtBillNet.Value = FormatNumber(tNetAmt, decCount, , , TriState.False)
            End If

            ' For "PHB" the pharmacy rows were rebuilt earlier in this call, so these sums reflect
            ' the fresh matching.
            If sMode = "PHB" Then
                BillMainRom.Style.Add("display", "none")
                BillMainSvc.Style.Add("display", "none")
                BillMainVst.Style.Add("display", "none")
                BillMainBill.Style.Add("display", "none")
                BillMainPhb.Style.Add("display", "block")
                BillMainSur.Style.Add("display", "none")

                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "block")
                BillTotSur.Style.Add("display", "none")

                divSvcInfo.Style.Add("display", "none")
                divBilInfo.Style.Add("display", "none")
                divPhbInfo.Style.Add("display", "block")

                tNetAmt = 0.0
                tGrossAmt = 0.0
                totDiscount = 0.0
                For idx = 0 To rptPhbDetl.Items.Count - 1
                    tNetAmt = tNetAmt + Val(CType(rptPhbDetl.Items(idx).FindControl("hidNet"), HtmlInputHidden).Value)
                    tGrossAmt = tGrossAmt + Val(CType(rptPhbDetl.Items(idx).FindControl("hidGross"), HtmlInputHidden).Value)
                    totDiscount = totDiscount + Val(CType(rptPhbDetl.Items(idx).FindControl("hidDiscount"), HtmlInputHidden).Value)
                Next

                txtPhbGross.Value = FormatNumber(tGrossAmt, decCount, , , TriState.False)
                txtPhbDiscount.Value = FormatNumber(totDiscount, decCount, , , TriState.False)
                txtPhbNet.Value = FormatNumber(tNetAmt, decCount, , , TriState.False)
            End If

            ' For "SUR", as for "VST", nothing was rebound, so the sums come from the surgery
            ' items already in the repeater.
            If sMode = "SUR" Then
                BillMainRom.Style.Add("display", "none")
                BillMainSvc.Style.Add("display", "none")
                BillMainVst.Style.Add("display", "none")
                BillMainBill.Style.Add("display", "none")
                BillMainPhb.Style.Add("display", "none")
                BillMainSur.Style.Add("display", "block")

                BillTotRom.Style.Add("display", "none")
                BillTotSvc.Style.Add("display", "none")
                BillTotVst.Style.Add("display", "none")
                BillTotBill.Style.Add("display", "none")
                BillTotPhb.Style.Add("display", "none")
                BillTotSur.Style.Add("display", "block")

                divSvcInfo.Style.Add("display", "none")
                divBilInfo.Style.Add("display", "none")
                divPhbInfo.Style.Add("display", "none")

                tNetAmt = 0.0
                tGrossAmt = 0.0
                totDiscount = 0.0
                For idx = 0 To rptSurDetl.Items.Count - 1
                    tNetAmt = tNetAmt + Val(CType(rptSurDetl.Items(idx).FindControl("hidNet"), HtmlInputHidden).Value)
                    tGrossAmt = tGrossAmt + Val(CType(rptSurDetl.Items(idx).FindControl("hidGross"), HtmlInputHidden).Value)
                    totDiscount = totDiscount + Val(CType(rptSurDetl.Items(idx).FindControl("hidDiscount"), HtmlInputHidden).Value)
                Next

                txtSurGross.Value = FormatNumber(tGrossAmt, decCount, , , TriState.False)
                txtSurDiscount.Value = FormatNumber(totDiscount, decCount, , , TriState.False)
                txtSurNet.Value = FormatNumber(tNetAmt, decCount, , , TriState.False)
            End If

            ' This is registered only when the load reaches this point, so ExcludeItemDetails runs
            ' after the grids and totals are set.
            _genFun.RunScript(Me, "ExcludeItemDetails();", False)
        Catch ex As Exception
            ' Any error is logged and shown. Sections bound before the failure stay bound, and
            ' the hidden totals keep whatever they held.
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            ' The user sees a fixed warning; the exception message and request path go only to the
            ' log.
            _genFun.RunScript(Me, "ShowError('Warning','Failed to load package details');", False)
        End Try

    End Sub
#End Region

End Class
