Partial Public Class DisplaySystem_TVQueryManagementSys

    '''<summary>
    '''ScriptManger1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents ScriptManger1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''hdnTokengenType control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnTokengenType As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnRVStartToken control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnRVStartToken As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnNRStartToken control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnNRStartToken As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnBRStartToken control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnBRStartToken As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''UpdateProgess1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents UpdateProgess1 As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''SPNRToken control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SPNRToken As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divNRCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divNRCount As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnNRCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnNRCount As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''SPRVToken control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SPRVToken As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divRVCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divRVCount As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnRVCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnRVCount As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''SPBRToken control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents SPBRToken As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divBRCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divBRCount As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnBRCount control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents hdnBRCount As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''divItemSelection control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divItemSelection As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''btnrefreshs control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnrefreshs As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnAddToken control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnAddToken As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''txtslnos control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtslnos As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtmsgslno control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents txtmsgslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''infodiv control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents infodiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''updPanel1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents updPanel1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''divData control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divData As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divScroller control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents divScroller As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''form1 control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''AudioDiv control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents AudioDiv As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''btnNRCreate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnNRCreate As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnRVCreate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnRVCreate As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnBRCreate control.
    '''</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents btnBRCreate As Global.System.Web.UI.HtmlControls.HtmlInputButton
End Class
