Imports System
Imports System.Linq
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Cylaza.Mediware.CAS
Imports System.Xml
Imports System.Data
Imports Cylaza.Mediware.CAS.Domain

Partial Class DisplaySystem_TVQueryManagementSys
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Runs a kiosk page that issues queue tokens in three categories (NR, RV, BR) and shows a
    ''' scrolling message ticker. On load it can restore the user and hospital codes into session
    ''' from an encrypted verification code in the request. On first load only, it builds the
    ''' ticker, copies the start-token settings into hidden fields and may relabel the buttons. On
    ''' every request it recomputes the next token numbers into hidden fields. Each create button
    ''' issues the number held in its hidden field, refreshes the numbers, then asks the browser for
    ''' a print preview.
    ''' </summary>
    Private _genFun As New GenFunction
    Dim _dt As New DataTable
    Dim _TVDisplayBll As New Cylaza.Mediware.CAS.Domain.TVDisplaySystemBLL()
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Restoring happens only when either session key is missing; Or evaluates both sides,
        ' which is harmless here.
        If IsNothing(Session("UserCode")) Or IsNothing(Session("HoCode")) Then
            If Not IsNothing(Request("verificationcode")) AndAlso Len(Trim(Request("verificationcode"))) > 0 Then
                ' The first four characters of the decrypted text become the user code and the
                ' last two the hospital code, each trimmed; for example "AB12xyz07" gives "AB12"
                ' and "07".
                Dim decData As String = _genFun.GetDecriptData(Trim(Request("verificationcode")), "A")
                Session("UserCode") = Trim(Left(decData, 4))
                Session("HoCode") = Trim(Right(decData, 2))
                ' If either part came out empty, both keys are cleared, so a half-filled session
                ' is never kept.
                If Session("UserCode") = "" OrElse Session("HoCode") = "" Then
                    Session("UserCode") = Nothing
                    Session("HoCode") = Nothing
                    _genFun.RunScript(Me, "ShowError('Error','Failed to load from direct url');", True)
                    Exit Sub
                End If
            End If
        End If
        If Page.IsPostBack = False Then
            Try
                CreateScroller() 'LED to TV
                hdnTokengenType.Value = _genFun.GetConfiguration("QMSTokenGenerateType") 'Admin should set value=1 for region wise & 2 for Global token
                hdnRVStartToken.Value = _genFun.GetConfiguration("RevisitStartToken")
                hdnNRStartToken.Value = _genFun.GetConfiguration("NewRegStartToken")
                hdnBRStartToken.Value = _genFun.GetConfiguration("BookingStartToken")
                CustomTokenDisplay()
            Catch ex As Exception
                _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
            End Try

        End If
        ' Runs on postbacks too, and Load fires before control click events, so a create handler
        ' reads the numbers computed earlier in the same request.
        setNextTokenNumber()

    End Sub
    ''' <summary>
    ''' Takes Slno from the query string when it is non-empty. Otherwise it looks up the display
    ''' record for the client IP and takes Slno and the hospital code from the first row. With no
    ''' rows the session is left unchanged, and any error is shown in the browser and logged.
    ''' </summary>
    Private Sub fillsession()
        Try
            Dim _TvSVC As New Cylaza.Mediware.CAS.Domain.TVDisplaySystemBLL()
            If Request.QueryString("Slno") <> "" Then
                Session("Slno") = Request.QueryString("Slno")
            Else
                Dim _ipaddr As String = _genFun.GetClientIPAddress
                Dim _dt As DataTable = _TvSVC.GetDISPDetails(_ipaddr)
                If _dt.Rows.Count > 0 Then
                    Session("Slno") = _dt.Rows(0).Item("TDN_SLNO").ToString
                    Session("HoCode") = _dt.Rows(0).Item("MH_CODE").ToString
                End If
            End If
        Catch ex As Exception
            _genFun.RunScript(Me, "ShowError('Error','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');", False)

            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Reads the parameter row for the session's hospital and replaces the three button labels only
    ''' when the custom-display flag is exactly "Y". An empty table or a missing hospital code
    ''' raises an exception, which is shown and logged like any other.
    ''' </summary>
    Private Sub CustomTokenDisplay()
        Try

            Dim registrationBll As New RegistrationBLL
            Dim obj As DataTable = registrationBll.GetParamData(Session("HoCode").ToString)
            If obj.Rows(0).Item("MHC_CUSTOMTOKDISP").ToString = "Y" Then
                SPBRToken.InnerHtml = "<b>Touch Here</b><br /><b>Who already have Appointment</b>"
                SPRVToken.InnerHtml = "<b>Touch Here</b><br /><b>Who had visited earlier</b>"
                SPNRToken.InnerHtml = "<b>Touch Here</b><br /><b>Who are new in Hospital</b>"
            End If

        Catch ex As Exception
            _genFun.RunScript(Me, "ShowError('Error','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');", False)

            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' Builds the ticker HTML from the message XML file, repeats it until it is long enough, and
    ''' starts the client-side ticker; with no messages the scroller is hidden.
    ''' </summary>
    Private Sub CreateScroller()
        Dim count As Integer = 0
        Try
            Dim _TvSVC As New Cylaza.Mediware.CAS.Domain.TVDisplaySystemBLL()
            Dim _dtvs As New DataTable
            Dim _HoCode As String = Session("HoCode")
            Dim __utcfromDate As Date
            Dim __utctoDate As Date
            Dim __utcfromDateDpt As Date
            Dim __utctoDateDpt As Date
            Dim __utcBkTime As Date
            Dim __fDate As String = ""
            Dim __toDate As String = ""
            Dim _ScroRText As New System.Text.StringBuilder()
            Dim VsNo As String = ""
            Dim TKtime As Date
            Dim SlNo As String = ""
            ' Read before fillsession runs, so this holds the Slno from before any refresh.
            SlNo = Session("Slno")
            divData.InnerHtml = ""
            txtmsgslno.Value = ""
            fillsession()
            _dtvs = _TvSVC.LoadTVMessages("")
            Dim _scDepName As String = ""
            Dim dirDispl As String = Server.MapPath("~") & "/TV/html/"
            _ScroRText.Clear()
            Dim doc As New XmlDocument()
            ' The file is read from TV/html under the application root; a missing file lands in
            ' the Catch block.
            doc.Load(dirDispl & "QueueManagementSystemMesage.xml")
            Dim messageNodes As XmlNodeList = doc.DocumentElement.SelectNodes("/MessageTable/Message")
            For Each messageNode As XmlNode In messageNodes
                Dim MesTxt As String
                MesTxt = messageNode.SelectSingleNode("MessageText").InnerText
                ' Each MessageText is prefixed with the loading image and ends with a line break
                ' from AppendLine.
                _ScroRText.AppendLine("<img src='img/ILoad.gif' style='width:40px;height:39px;border:none' id='imgPatient'/> " & MesTxt)
            Next
            If _ScroRText.ToString <> "" Then
                Dim icc As Integer = 0
                Dim MTextlength As Integer = 0
                MTextlength = Len(_ScroRText.ToString)
                ' Doubles the text until it passes 1000 characters. For example, 300 characters
                ' become 602 (text, copy, newline), then 1206, and the loop ends because count is
                ' reset to the current length.
                If Len(StrConv(_ScroRText.ToString, vbProperCase)) < 1000 Then
                    For count = MTextlength To 1000
                        _ScroRText.AppendLine(_ScroRText.ToString)
                        count = Len(_ScroRText.ToString)
                    Next
                End If
                divScroller.Visible = True
                divData.InnerHtml = _ScroRText.ToString
                ' Runs only when there is text, so the ticker script never starts on an empty div.
                _genFun.RunScript(Me, "newsTicker();soundDisp();", False)
            Else
                divScroller.Visible = False
            End If
        Catch ex As Exception
            _genFun.RunScript(Me, "ShowError('Error','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');", False)

            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
    End Sub
    ''' <summary>
    ''' The handler is empty; the postback alone refreshes the numbers through Page_Load.
    ''' </summary>
    Protected Sub btnrefreshs_ServerClick(sender As Object, e As EventArgs) Handles btnrefreshs.ServerClick

    End Sub
    ''' <summary>
    ''' For each category, asks for the next token for the hospital and generation type. A result of
    ''' 1 means no token yet, so a configured start number above zero replaces it. For example, 1
    ''' with NewRegStartToken 100 shows 100. Val gives 0 for a blank or non-numeric setting, which
    ''' keeps 1.
    ''' </summary>
    Public Sub setNextTokenNumber()
        Dim _TvSVC As New Cylaza.Mediware.CAS.Domain.TVDisplaySystemBLL()
        Dim nTokenNumberNR As Integer = 0
        Dim nTokenNumberRV As Integer = 0
        Dim nTokenNumberBR As Integer = 0

        ' The start-token hidden fields are set only on first load, so on postbacks their values
        ' come back from the posted form.
        nTokenNumberNR = _TvSVC.getNextToken("NR", Session("HoCode"), hdnTokengenType.Value)
        If nTokenNumberNR = 1 And Val(hdnNRStartToken.Value) > 0 Then
            nTokenNumberNR = CInt(Val(hdnNRStartToken.Value))
        End If
        nTokenNumberRV = _TvSVC.getNextToken("RV", Session("HoCode"), hdnTokengenType.Value)
        If nTokenNumberRV = 1 And Val(hdnRVStartToken.Value) > 0 Then
            nTokenNumberRV = CInt(Val(hdnRVStartToken.Value))
        End If
        nTokenNumberBR = _TvSVC.getNextToken("BR", Session("HoCode"), hdnTokengenType.Value)
        If nTokenNumberBR = 1 And Val(hdnBRStartToken.Value) > 0 Then
            nTokenNumberBR = CInt(Val(hdnBRStartToken.Value))
        End If

        ' The number goes both into the visible div and into the hidden field that the matching
        ' create handler converts and inserts.
        divNRCount.InnerHtml = "Next Token <span class='cssTNumber'>" & nTokenNumberNR.ToString & "</span>"
        hdnNRCount.Value = nTokenNumberNR
        divRVCount.InnerHtml = "Next Token <span class='cssTNumber'>" & nTokenNumberRV & "</span>"
        hdnRVCount.Value = nTokenNumberRV
        divBRCount.InnerHtml = "Next Token <span class='cssTNumber'>" & nTokenNumberBR & "</span>"
        hdnBRCount.Value = nTokenNumberBR
    End Sub

    ''' <summary>
    ''' Inserts the number shown when the page was built, then recomputes so the display advances.
    ''' It then opens the print preview with that number, the category and today's date as
    ''' dd/MM/yyyy. _HOCode is not used; the session value is passed directly.
    ''' </summary>
    Protected Sub btnNRCreate_ServerClick(sender As Object, e As EventArgs) Handles btnNRCreate.ServerClick
        Dim _HOCode As String = Session("HoCode")
        Dim _TVDis As New Cylaza.Mediware.CAS.Domain.TVDisplaySystemBLL
        Dim tkNo As Integer = Convert.ToInt32(hdnNRCount.Value)
        _TVDis.InsertToken("NR", tkNo, Session("HoCode"))
        setNextTokenNumber()
        _genFun.RunScript(Me, "ShowPrintPreview('" & tkNo.ToString & "', 'NR', '" & _genFun.GetDateString(Today, "dd/MM/yyyy") & "');", True)

    End Sub
    ''' <summary>
    ''' Same flow as the NR handler, for category BR with hdnBRCount.
    ''' </summary>
    Protected Sub btnBRCreate_ServerClick(sender As Object, e As EventArgs) Handles btnBRCreate.ServerClick
        Dim _TVDis As New Cylaza.Mediware.CAS.Domain.TVDisplaySystemBLL
        Dim tkNo As Integer = Convert.ToInt32(hdnBRCount.Value)
        _TVDis.InsertToken("BR", tkNo, Session("HoCode"))
        setNextTokenNumber()
        _genFun.RunScript(Me, "ShowPrintPreview('" & tkNo.ToString & "', 'BR', '" & _genFun.GetDateString(Today, "dd/MM/yyyy") & "');", True)
    End Sub
    ''' <summary>
    ''' Same flow as the NR handler, for category RV with hdnRVCount.
    ''' </summary>
    Protected Sub btnRVCreate_ServerClick(sender As Object, e As EventArgs) Handles btnRVCreate.ServerClick
        Dim _TVDis As New Cylaza.Mediware.CAS.Domain.TVDisplaySystemBLL
        Dim tkNo As Integer = Convert.ToInt32(hdnRVCount.Value)
        _TVDis.InsertToken("RV", tkNo, Session("HoCode"))
        setNextTokenNumber()
        _genFun.RunScript(Me, "ShowPrintPreview('" & tkNo.ToString & "', 'RV', '" & _genFun.GetDateString(Today, "dd/MM/yyyy") & "');", True)
    End Sub


End Class
