Namespace Cylaza.Mediware.CAS.Domain
    ' Registration's hospital settings.
    Public Class RegistrationBLL
        ' The hospital's parameter row; MHC_CUSTOMTOKDISP "Y" gives the kiosk its custom box captions.
        Public Function GetParamData(ByVal hospitalCode As String) As DataTable
            Return GetTable("SELECT * FROM MST_HOSPITAL_CONFIG WHERE MH_CODE = @p0", hospitalCode)
        End Function
    End Class
End Namespace
