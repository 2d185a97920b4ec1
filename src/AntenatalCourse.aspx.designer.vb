Option Strict On
Option Explicit On

Partial Public Class EMR_AntenatalCourse
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Public Sub New()
    End Sub

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''updateProgress1 control.
    '''</summary>
    Protected WithEvents updateProgress1 As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''divTitle control.
    '''</summary>
    Protected WithEvents divTitle As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnChanged control.
    '''</summary>
    Protected WithEvents hdnChanged As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtGravida control.
    '''</summary>
    Protected WithEvents txtGravida As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtPara control.
    '''</summary>
    Protected WithEvents txtPara As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtlivebirth control.
    '''</summary>
    Protected WithEvents txtlivebirth As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txttotabortions control.
    '''</summary>
    Protected WithEvents txttotabortions As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtEctopic control.
    '''</summary>
    Protected WithEvents txtEctopic As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtStillbirths control.
    '''</summary>
    Protected WithEvents txtStillbirths As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtwifeoccupation control.
    '''</summary>
    Protected WithEvents txtwifeoccupation As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txthusoccupation control.
    '''</summary>
    Protected WithEvents txthusoccupation As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtHusbandBG control.
    '''</summary>
    Protected WithEvents txtHusbandBG As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''divconfirmation control.
    '''</summary>
    Protected WithEvents divconfirmation As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''txtOtherDiagnosis control.
    '''</summary>
    Protected WithEvents txtOtherDiagnosis As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''hidNewflag control.
    '''</summary>
    Protected WithEvents hidNewflag As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnPregMode control.
    '''</summary>
    Protected WithEvents hdnPregMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptPregDetail control.
    '''</summary>
    Protected WithEvents rptPregDetail As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''UpdatePanel3 control.
    '''</summary>
    Protected WithEvents UpdatePanel3 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''hidMode control.
    '''</summary>
    Protected WithEvents hidMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidOPNKey control.
    '''</summary>
    Protected WithEvents hidOPNKey As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidStartOPNKey control.
    '''</summary>
    Protected WithEvents hidStartOPNKey As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnMode control.
    '''</summary>
    Protected WithEvents hdnMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptCourseDetail control.
    '''</summary>
    Protected WithEvents rptCourseDetail As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''updPanel1 control.
    '''</summary>
    Protected WithEvents updPanel1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''hdnRemarksMode control.
    '''</summary>
    Protected WithEvents hdnRemarksMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''rptObstetricsRemarks control.
    '''</summary>
    Protected WithEvents rptObstetricsRemarks As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''UpdatePanel2 control.
    '''</summary>
    Protected WithEvents UpdatePanel2 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''divLbRslists control.
    '''</summary>
    Protected WithEvents divLbRslists As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divObstetricsRemarks control.
    '''</summary>
    Protected WithEvents divObstetricsRemarks As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''txtNIPT control.
    '''</summary>
    Protected WithEvents txtNIPT As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtReview control.
    '''</summary>
    Protected WithEvents txtReview As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtTD1 control.
    '''</summary>
    Protected WithEvents txtTD1 As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtTD2 control.
    '''</summary>
    Protected WithEvents txtTD2 As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtTDAP control.
    '''</summary>
    Protected WithEvents txtTDAP As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtAntiD control.
    '''</summary>
    Protected WithEvents txtAntiD As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtInfluvac control.
    '''</summary>
    Protected WithEvents txtInfluvac As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''divInvgst control.
    '''</summary>
    Protected WithEvents divInvgst As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''txtUSG1 control.
    '''</summary>
    Protected WithEvents txtUSG1 As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtUSG2 control.
    '''</summary>
    Protected WithEvents txtUSG2 As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtUSG3 control.
    '''</summary>
    Protected WithEvents txtUSG3 As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtUSG4 control.
    '''</summary>
    Protected WithEvents txtUSG4 As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtUSG5 control.
    '''</summary>
    Protected WithEvents txtUSG5 As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtUSG6 control.
    '''</summary>
    Protected WithEvents txtUSG6 As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''divUSG control.
    '''</summary>
    Protected WithEvents divUSG As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''chkNormalDiet control.
    '''</summary>
    Protected WithEvents chkNormalDiet As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''chkANtenatalDiet control.
    '''</summary>
    Protected WithEvents chkANtenatalDiet As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''chkPostNatal control.
    '''</summary>
    Protected WithEvents chkPostNatal As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''chkDiabeticDiet control.
    '''</summary>
    Protected WithEvents chkDiabeticDiet As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''chkPCOS control.
    '''</summary>
    Protected WithEvents chkPCOS As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''chkIronRich control.
    '''</summary>
    Protected WithEvents chkIronRich As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''chkLowSodium control.
    '''</summary>
    Protected WithEvents chkLowSodium As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''chlLowCholestrol control.
    '''</summary>
    Protected WithEvents chlLowCholestrol As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''chkHighProtein control.
    '''</summary>
    Protected WithEvents chkHighProtein As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''txtCounseling control.
    '''</summary>
    Protected WithEvents txtCounseling As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtFollowup control.
    '''</summary>
    Protected WithEvents txtFollowup As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''divTherapeutic control.
    '''</summary>
    Protected WithEvents divTherapeutic As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''lblPrevDate control.
    '''</summary>
    Protected WithEvents lblPrevDate As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''spanPrevDate control.
    '''</summary>
    Protected WithEvents spanPrevDate As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''rptPrevCourse control.
    '''</summary>
    Protected WithEvents rptPrevCourse As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''prevdetail control.
    '''</summary>
    Protected WithEvents prevdetail As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''UpdatePanel1 control.
    '''</summary>
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''btnNew control.
    '''</summary>
    Protected WithEvents btnNew As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btSave control.
    '''</summary>
    Protected WithEvents btSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''PrevPregnancies control.
    '''</summary>
    Protected WithEvents PrevPregnancies As Global.System.Web.UI.HtmlControls.HtmlForm
End Class
