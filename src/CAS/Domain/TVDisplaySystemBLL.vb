Namespace Cylaza.Mediware.CAS.Domain
    ' The queue's tokens (NR new registration, RV revisit, BR booked appointment), its registered displays and kiosks, and their messages.
    Public Class TVDisplaySystemBLL
        ' The next token number of the type for today: counted per hospital, or across all hospitals when genType is "2"; 1 when none was issued.
        Public Function getNextToken(ByVal tokenType As String, ByVal hospitalCode As String, ByVal genType As String) As Integer
            Dim sql As String = "SELECT IFNULL(MAX(QT_NUMBER), 0) + 1 FROM QMS_TOKEN WHERE QT_TYPE = @p0 AND QT_DATE = @p1"
            If genType = "2" Then Return CInt(GetTable(sql, tokenType, TodayText).Rows(0)(0))
            Return CInt(GetTable(sql & " AND MH_CODE = @p2", tokenType, TodayText, hospitalCode).Rows(0)(0))
        End Function

        ' Records the issued token with today's date.
        Public Sub InsertToken(ByVal tokenType As String, ByVal tokenNumber As Integer, ByVal hospitalCode As String)
            Execute("INSERT INTO QMS_TOKEN (QT_TYPE, QT_NUMBER, MH_CODE, QT_DATE) VALUES (@p0, @p1, @p2, @p3)", tokenType, tokenNumber, hospitalCode, TodayText)
        End Sub

        ' The display or kiosk registered for that address.
        Public Function GetDISPDetails(ByVal ipAddress As String) As DataTable
            Return GetTable("SELECT TDN_SLNO, MH_CODE FROM TV_DISPLAY_NODE WHERE TDN_IPADDRESS = @p0", ipAddress)
        End Function

        ' The display messages: all of them, or the one of that serial number.
        Public Function LoadTVMessages(ByVal messageSlno As String) As DataTable
            If messageSlno = "" Then Return GetTable("SELECT TVM_SLNO, TVM_TEXT FROM TV_MESSAGE ORDER BY TVM_SLNO")
            Return GetTable("SELECT TVM_SLNO, TVM_TEXT FROM TV_MESSAGE WHERE TVM_SLNO = @p0", messageSlno)
        End Function

        Private Shared Function TodayText() As String
            Return Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture)
        End Function
    End Class
End Namespace
