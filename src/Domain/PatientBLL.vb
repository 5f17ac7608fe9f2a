Imports Cylaza.Mediware.CAS.Repository

Namespace Cylaza.Mediware.CAS.Domain

    Public Class PatientBLL

        ''' <summary>
        ''' The patient number as the register keeps it (looked up without regard to case); an
        ''' unknown number comes back in capitals.
        ''' </summary>
        Public Function PatientNumberConvert(ByVal patientNo As String) As String
            Dim stored As String = GetText("SELECT ptc_ptno FROM patient WHERE upper(ptc_ptno) = upper(@p0)", patientNo)
            Return If(stored = "", patientNo.ToUpperInvariant(), stored)
        End Function

    End Class

    Public Class RegistrationBLL

        ''' <summary>
        ''' "True" when the patient is registered, else "False".
        ''' </summary>
        Public Function CheckValidOpNumber(ByVal patientNo As String) As String
            Return If(GetText("SELECT 1 FROM patient WHERE ptc_ptno = @p0", patientNo) = "", "False", "True")
        End Function

    End Class

    Public Class MRDPatientLinkingBLL

        ''' <summary>
        ''' The medical records desk's messages that block the patient (DESCR).
        ''' </summary>
        Public Function CheckPatientMessage(ByVal patientNo As String) As DataTable
            Return GetTable("SELECT descr FROM mrd_patient_message WHERE ptc_ptno = @p0", patientNo)
        End Function

    End Class

    Public Class BillingBLL

        ''' <summary>
        ''' "Y" while the patient has an admission that is not discharged, else "N".
        ''' </summary>
        Public Function CheckPatientAdmittedStatus(ByVal patientNo As String) As String
            Return If(GetText("SELECT 1 FROM ip_admission WHERE ptc_ptno = @p0 AND ipc_dischargetype = ''", patientNo) = "", "N", "Y")
        End Function

    End Class

    Public Class IPDischargeBLL

        ''' <summary>
        ''' The discharge type of the stay; "" while the patient is not discharged.
        ''' </summary>
        Public Function CheckDischarge(ByVal ipNo As String) As String
            Return GetText("SELECT ipc_dischargetype FROM ip_admission WHERE ipd_ipno = @p0", ipNo)
        End Function

    End Class

End Namespace
