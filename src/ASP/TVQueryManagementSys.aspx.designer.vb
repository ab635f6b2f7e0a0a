Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    Public Class tv_tvquerymanagementsys_aspx
        Inherits Global.DisplaySystem_TVQueryManagementSys
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/TV/TVQueryManagementSys.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(1) As String
                dependencies(0) = "~/TV/TVQueryManagementSys.aspx"
                dependencies(1) = "~/TV/TVQueryManagementSys.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim __ctrl As New HtmlTitle()
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Queue Management System"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlMeta
            Dim __ctrl As New HtmlMeta()
            CType(__ctrl, IAttributeAccessor).SetAttribute("http-equiv", "refresh")
            __ctrl.Content = "900"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "css/style.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../css/EMRStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim __ctrl As New HtmlLink()
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            __ctrl.Href = "../Img/favicon.ico"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../css/LaundryStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../css/EMRPatientRecord.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "../jqueryui/css/ClockStyle.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "js/style.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As HtmlLink
            Dim __ctrl As New HtmlLink()
            __ctrl.Href = "js/theme.css"
            CType(__ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim __ctrl As New HtmlHead("head")
            Dim title As HtmlTitle = Me.__BuildControl__control3()
            Dim clockLink As HtmlLink
            Dim tickerStyleLink As HtmlLink
            Dim tickerThemeLink As HtmlLink
            Dim refreshMeta As HtmlMeta
            Dim styleLink As HtmlLink
            Dim emrStyleLink As HtmlLink
            Dim iconLink As HtmlLink
            Dim laundryLink As HtmlLink
            Dim patientRecordLink As HtmlLink
            Dim jqueryUiLink As HtmlLink
            Dim jqueryUiLink2 As HtmlLink
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(title)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <!--"))
            refreshMeta = Me.__BuildControl__control4()
            __parser.AddParsedSubObject(refreshMeta)
            __parser.AddParsedSubObject(New LiteralControl("-->" & vbCrLf & "    "))
            styleLink = Me.__BuildControl__control5()
            __parser.AddParsedSubObject(styleLink)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <!--"))
            emrStyleLink = Me.__BuildControl__control6()
            __parser.AddParsedSubObject(emrStyleLink)
            __parser.AddParsedSubObject(New LiteralControl(" -->" & vbCrLf & "    "))
            iconLink = Me.__BuildControl__control7()
            __parser.AddParsedSubObject(iconLink)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <!--"))
            laundryLink = Me.__BuildControl__control8()
            __parser.AddParsedSubObject(laundryLink)
            __parser.AddParsedSubObject(New LiteralControl("-->" & vbCrLf & "     <!--"))
            patientRecordLink = Me.__BuildControl__control9()
            __parser.AddParsedSubObject(patientRecordLink)
            __parser.AddParsedSubObject(New LiteralControl("-->" & vbCrLf & "    "))
            jqueryUiLink = Me.__BuildControl__control10()
            __parser.AddParsedSubObject(jqueryUiLink)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 424, True))
            jqueryUiLink2 = Me.__BuildControl__control11()
            __parser.AddParsedSubObject(jqueryUiLink2)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery.dataTables.js""></script>" & vbCrLf & "    <script src=""../jqueryui/js/Clock_Plug_in.min.js"" type=""text/javascript""></script>" & vbCrLf & "    "))
            clockLink = Me.__BuildControl__control12()
            __parser.AddParsedSubObject(clockLink)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <script src=""js/jquery.tickerNews.min.js"" type=""text/javascript""></script>" & vbCrLf & "    "))
            tickerStyleLink = Me.__BuildControl__control13()
            __parser.AddParsedSubObject(tickerStyleLink)
            tickerThemeLink = Me.__BuildControl__control14()
            __parser.AddParsedSubObject(tickerThemeLink)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(424, 7442, True))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManger1() As ScriptManager
            Dim __ctrl As New ScriptManager()
            Me.ScriptManger1 = __ctrl
            __ctrl.ID = "ScriptManger1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnTokengenType() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnTokengenType = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnTokengenType"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnRVStartToken() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnRVStartToken = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnRVStartToken"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnNRStartToken() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnNRStartToken = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnNRStartToken"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnBRStartToken() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnBRStartToken = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnBRStartToken"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control15(ByVal __ctrl As Control)
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "           <!--  <div class=""divLoadStatus"">" & vbCrLf & "                 Processing.. Please Wait...  " & vbCrLf & vbCrLf & "                </div>-->" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdateProgess1() As UpdateProgress
            Dim __ctrl As New UpdateProgress()
            Me.UpdateProgess1 = __ctrl
            __ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control15))
            __ctrl.ID = "UpdateProgess1"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSPNRToken() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Me.SPNRToken = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "KioskNote")
            __ctrl.ID = "SPNRToken"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("<b>Click Here</b><br /><b>Who are new in Hospital</b>"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivNRCount() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divNRCount = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "divKioskText")
            __ctrl.ID = "divNRCount"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Nil"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnNRCount() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnNRCount = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnNRCount"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSPRVToken() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Me.SPRVToken = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "KioskNote")
            __ctrl.ID = "SPRVToken"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("<b>Click Here </b><br /><b>Who had visited earlier</b>"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivRVCount() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divRVCount = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "divKioskText")
            __ctrl.ID = "divRVCount"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("Nil"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnRVCount() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnRVCount = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnRVCount"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSPBRToken() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("span")
            Me.SPBRToken = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "KioskNote")
            __ctrl.ID = "SPBRToken"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl("<b>Click Here </b><br /><b>Who already have Appointment</b>"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivBRCount() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divBRCount = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "divKioskText")
            __ctrl.ID = "divBRCount"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(" Nil"))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnBRCount() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.hdnBRCount = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "hdnBRCount"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivItemSelection() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divItemSelection = __ctrl
            __ctrl.TemplateControl = Me
            __ctrl.ID = "divItemSelection"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "LGBorder")
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "height: 500px;" & vbCrLf & "                        overflow: auto; margin-right: 10px; margin-left: 5px;margin-top: 1%;" & vbCrLf & " border: none;")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefreshs() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.btnrefreshs = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnrefreshs"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnAddToken() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.btnAddToken = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnAddToken"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none;")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtslnos() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.txtslnos = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "txtslnos"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtmsgslno() As HtmlInputHidden
            Dim __ctrl As New HtmlInputHidden()
            Me.txtmsgslno = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            __ctrl.ID = "txtmsgslno"
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlinfodiv() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.infodiv = __ctrl
            __ctrl.TemplateControl = Me
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "cssNoContent")
            __ctrl.ID = "infodiv"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "margin-top: 59px; display: none")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              <!--  No Token Found ! -->" & vbCrLf & "            "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As Control)
            Dim nrTokenSpan As HtmlGenericControl
            Dim itemSelectionDiv As HtmlGenericControl
            Dim refreshButton As HtmlInputButton
            Dim addTokenButton As HtmlInputButton
            Dim slnosHidden As HtmlInputHidden
            Dim msgSlnoHidden As HtmlInputHidden
            Dim infoDivision As HtmlGenericControl
            Dim nrCountDiv As HtmlGenericControl
            Dim nrCountHidden As HtmlInputHidden
            Dim rvTokenSpan As HtmlGenericControl
            Dim rvCountDiv As HtmlGenericControl
            Dim rvCountHidden As HtmlInputHidden
            Dim brTokenSpan As HtmlGenericControl
            Dim brCountDiv As HtmlGenericControl
            Dim brCountHidden As HtmlInputHidden
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7866, 765, True))
            nrTokenSpan = Me.__BuildControlSPNRToken()
            __parser.AddParsedSubObject(nrTokenSpan)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </div>" & vbCrLf & "                                        "))
            nrCountDiv = Me.__BuildControldivNRCount()
            __parser.AddParsedSubObject(nrCountDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            nrCountHidden = Me.__BuildControlhdnNRCount()
            __parser.AddParsedSubObject(nrCountHidden)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8631, 506, True))
            rvTokenSpan = Me.__BuildControlSPRVToken()
            __parser.AddParsedSubObject(rvTokenSpan)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </div>" & vbCrLf & "                                        "))
            rvCountDiv = Me.__BuildControldivRVCount()
            __parser.AddParsedSubObject(rvCountDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            rvCountHidden = Me.__BuildControlhdnRVCount()
            __parser.AddParsedSubObject(rvCountHidden)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9137, 497, True))
            brTokenSpan = Me.__BuildControlSPBRToken()
            __parser.AddParsedSubObject(brTokenSpan)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        </div>" & vbCrLf & "                                        "))
            brCountDiv = Me.__BuildControldivBRCount()
            __parser.AddParsedSubObject(brCountDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                          "))
            brCountHidden = Me.__BuildControlhdnBRCount()
            __parser.AddParsedSubObject(brCountHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </div>" & vbCrLf & "                                     " & vbCrLf & "                                </td>" & vbCrLf & "                            </tr>" & vbCrLf & "                        </tbody>" & vbCrLf & "                    </table>" & vbCrLf & "                    "))
            itemSelectionDiv = Me.__BuildControldivItemSelection()
            __parser.AddParsedSubObject(itemSelectionDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                     "))
            refreshButton = Me.__BuildControlbtnrefreshs()
            __parser.AddParsedSubObject(refreshButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       "))
            addTokenButton = Me.__BuildControlbtnAddToken()
            __parser.AddParsedSubObject(addTokenButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                    "))
            slnosHidden = Me.__BuildControltxtslnos()
            __parser.AddParsedSubObject(slnosHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            msgSlnoHidden = Me.__BuildControltxtmsgslno()
            __parser.AddParsedSubObject(msgSlnoHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            infoDivision = Me.__BuildControlinfodiv()
            __parser.AddParsedSubObject(infoDivision)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdPanel1() As UpdatePanel
            Dim __ctrl As New UpdatePanel()
            Me.updPanel1 = __ctrl
            __ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control16))
            __ctrl.ID = "updPanel1"
            __ctrl.UpdateMode = UpdatePanelUpdateMode.Conditional
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivData() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divData = __ctrl
            __ctrl.ID = "divData"
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", " ti_news")
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       " & vbCrLf & "                    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControldivScroller() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.divScroller = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;")
            CType(__ctrl, IAttributeAccessor).SetAttribute("class", "TickerNews theme2")
            __ctrl.ID = "divScroller"
            Dim dataDiv As HtmlGenericControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div class=""ti_wrapper"">" & vbCrLf & "            <div class=""ti_slide"">" & vbCrLf & "                <div class=""ti_content"">" & vbCrLf & "                    "))
            dataDiv = Me.__BuildControldivData()
            __parser.AddParsedSubObject(dataDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            </div>" & vbCrLf & "        </div>" & vbCrLf & "    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim __ctrl As New HtmlForm()
            Me.form1 = __ctrl
            __ctrl.ID = "form1"
            Dim scriptManagerControl As ScriptManager
            Dim tokengenTypeHidden As HtmlInputHidden
            Dim rvStartTokenHidden As HtmlInputHidden
            Dim nrStartTokenHidden As HtmlInputHidden
            Dim brStartTokenHidden As HtmlInputHidden
            Dim progress As UpdateProgress
            Dim panel As UpdatePanel
            Dim scrollerDiv As HtmlGenericControl
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            scriptManagerControl = Me.__BuildControlScriptManger1()
            __parser.AddParsedSubObject(scriptManagerControl)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(9634, 757, True))
            tokengenTypeHidden = Me.__BuildControlhdnTokengenType()
            __parser.AddParsedSubObject(tokengenTypeHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            rvStartTokenHidden = Me.__BuildControlhdnRVStartToken()
            __parser.AddParsedSubObject(rvStartTokenHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            nrStartTokenHidden = Me.__BuildControlhdnNRStartToken()
            __parser.AddParsedSubObject(nrStartTokenHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            brStartTokenHidden = Me.__BuildControlhdnBRStartToken()
            __parser.AddParsedSubObject(brStartTokenHidden)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            progress = Me.__BuildControlUpdateProgess1()
            __parser.AddParsedSubObject(progress)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div id=""KioskTableDiv"" class=""InnTable"" style=""padding: 0px; overflow: hidden; height: 550px;"">" & vbCrLf & "            <img src=""img/KioskBackground.png"" id=""KioskBackImg"" />" & vbCrLf & "                "))
            panel = Me.__BuildControlupdPanel1()
            __parser.AddParsedSubObject(panel)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        </div>" & vbCrLf & "    </div>" & vbCrLf & "    "))
            scrollerDiv = Me.__BuildControldivScroller()
            __parser.AddParsedSubObject(scrollerDiv)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlAudioDiv() As HtmlGenericControl
            Dim __ctrl As New HtmlGenericControl("div")
            Me.AudioDiv = __ctrl
            __ctrl.ID = "AudioDiv"
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    <audio class=""audioDemo"" autoplay>" & vbCrLf & "      <source src=""Audio/Alert.wav"" type=""audio/wav"">" & vbCrLf & "    Your browser does not support the audio element." & vbCrLf & "    </audio>" & vbCrLf & "    "))
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnNRCreate() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.btnNRCreate = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnNRCreate"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnRVCreate() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.btnRVCreate = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnRVCreate"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnBRCreate() As HtmlInputButton
            Dim __ctrl As New HtmlInputButton()
            Me.btnBRCreate = __ctrl
            CType(__ctrl, IAttributeAccessor).SetAttribute("type", "button")
            __ctrl.ID = "btnBRCreate"
            CType(__ctrl, IAttributeAccessor).SetAttribute("style", "display:none")
            Return __ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As tv_tvquerymanagementsys_aspx)
            __ctrl.EnableEventValidation = False
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim audioDivision As HtmlGenericControl
            Dim nrCreateButton As HtmlInputButton
            Dim rvCreateButton As HtmlInputButton
            Dim brCreateButton As HtmlInputButton
            Dim __parser As IParserAccessor = __ctrl
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = Me.__BuildControl__control2()
            __parser.AddParsedSubObject(head)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body onload=""TriggerClick();"">" & vbCrLf & vbCrLf & "    "))
            form = Me.__BuildControlform1()
            __parser.AddParsedSubObject(form)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            audioDivision = Me.__BuildControlAudioDiv()
            __parser.AddParsedSubObject(audioDivision)
            __parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(10391, 273, True))
            nrCreateButton = Me.__BuildControlbtnNRCreate()
            __parser.AddParsedSubObject(nrCreateButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            rvCreateButton = Me.__BuildControlbtnRVCreate()
            __parser.AddParsedSubObject(rvCreateButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            brCreateButton = Me.__BuildControlbtnBRCreate()
            __parser.AddParsedSubObject(brCreateButton)
            __parser.AddParsedSubObject(New LiteralControl(vbCrLf & "      <iframe id=""CallingPageDiv"" style=""width: 600px; height: 500px; border: 0px; display: none""></iframe>" & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -56070857
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
