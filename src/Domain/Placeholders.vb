Imports System.Data
Imports Cylaza.Mediware.CAS.Core
Namespace Cylaza.Mediware.CAS.Domain
Public Class IPAdmissionBLL
End Class
Public Class OPBillBLL
End Class
Public Class HospitalBLL
Public Function Retrieve(c As Criteria) As List(Of HospitalDto)
Throw New NotImplementedException()
End Function
End Class
Public Class RegistrationBLL
Public Function CheckValidOpNumber(n As String) As String
Throw New NotImplementedException()
End Function
End Class
Public Class PatientBLL
Public Function PatientNumberConvert(n As String) As String
Throw New NotImplementedException()
End Function
End Class
Public Class MRDPatientLinkingBLL
Public Function CheckPatientMessage(n As String) As DataTable
Throw New NotImplementedException()
End Function
End Class
Public Class BillingBLL
Public Function CheckPatientAdmittedStatus(n As String) As String
Throw New NotImplementedException()
End Function
End Class
Public Class IPDischargeBLL
Public Function CheckDischarge(n As String) As String
Throw New NotImplementedException()
End Function
End Class
Public Class ApproximateBLL
Public Function GetIPParamDetails(h As String) As DataTable
Throw New NotImplementedException()
End Function
Public Function GetRommRentBaseHour() As String
Throw New NotImplementedException()
End Function
Public Function GetRoomRentBaseHr() As Integer
Throw New NotImplementedException()
End Function
Public Function GetRoomTypeCalc(b As String) As String
Throw New NotImplementedException()
End Function
Public Function GetCategoryForRoomRentForSummary(ipno As String, h As String, rm As String, oc As String, f As Date, t As Date) As DataTable
Throw New NotImplementedException()
End Function
End Class
Public Class IpDischargeBillBLL
Public Function FindInPatientNo(p As String, h As String) As String
Throw New NotImplementedException()
End Function
Public Function GET_IPADMISDATA(p As String, h As String) As DataTable
Throw New NotImplementedException()
End Function
Public Function GetPatientInsurance(p As String, h As String) As DataTable
Throw New NotImplementedException()
End Function
Public Function GetPatientPackageDetails(p As String, a As String, b As String, c As String) As DataTable
Throw New NotImplementedException()
End Function
Public Function GetPackageDataDetails(p As String) As DataTable
Throw New NotImplementedException()
End Function
Public Function GetPackageBillDetails(p As String, i As String, t As String, d As String) As DataTable
Throw New NotImplementedException()
End Function
Public Function GetPatientRommRentDetails(a As String, b As String, i As String, h As String, d As Date, e As String) As DataTable
Throw New NotImplementedException()
End Function
Public Function GetPackageMasterDetails(p As String, i As String, t As String) As DataTable
Throw New NotImplementedException()
End Function
Public Function GetRMDiscount(r As String, i As String) As DataTable
Throw New NotImplementedException()
End Function
Public Function GetPatientRommRentAmount(r As String, o As String, i As String, h As String) As String
Throw New NotImplementedException()
End Function
Public Function GetPatientRommRentDays(r As String, o As String, i As String, h As String) As String
Throw New NotImplementedException()
End Function
Public Function GetIsHalfDayFromBed(b As String) As String
Throw New NotImplementedException()
End Function
Public Function GetCategoryWiseDetl(r As String, i As String, rt As String, o As String, x As String) As DataTable
Throw New NotImplementedException()
End Function
Public Function GetPackageBillingDetails(i As String, t As String, f As Date, tt As Date) As DataTable
Throw New NotImplementedException()
End Function
Public Function SavePatientPackageBillDetails(l As List(Of PatientPackageBillDto), r As String, p As String, t As Double, i As String, a As String) As String
Throw New NotImplementedException()
End Function
End Class
End Namespace
