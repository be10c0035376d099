Partial Public Class LabResult_ResultEntryDC

    '''<summary>
    '''ScriptManager1 control.
    '''</summary>
    Protected WithEvents ScriptManager1 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''divLoadMessage control.
    '''</summary>
    Protected WithEvents divLoadMessage As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''DivPatNo control.
    '''</summary>
    Protected WithEvents DivPatNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivpatientName control.
    '''</summary>
    Protected WithEvents DivpatientName As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivPtAge control.
    '''</summary>
    Protected WithEvents DivPtAge As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divvip control.
    '''</summary>
    Protected WithEvents divvip As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divvvip control.
    '''</summary>
    Protected WithEvents divvvip As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivBillNo control.
    '''</summary>
    Protected WithEvents DivBillNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivSampleNo control.
    '''</summary>
    Protected WithEvents DivSampleNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivSample control.
    '''</summary>
    Protected WithEvents DivSample As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivDocName control.
    '''</summary>
    Protected WithEvents DivDocName As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivpatType control.
    '''</summary>
    Protected WithEvents DivpatType As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivSampleTime control.
    '''</summary>
    Protected WithEvents DivSampleTime As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivElapse control.
    '''</summary>
    Protected WithEvents DivElapse As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''divWorkListNo control.
    '''</summary>
    Protected WithEvents divWorkListNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''DivworkList control.
    '''</summary>
    Protected WithEvents DivworkList As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''lblProcName control.
    '''</summary>
    Protected WithEvents lblProcName As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''hdnMode control.
    '''</summary>
    Protected WithEvents hdnMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidbmccnt control.
    '''</summary>
    Protected WithEvents hidbmccnt As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidpdcode control.
    '''</summary>
    Protected WithEvents hidpdcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidpdsubcode control.
    '''</summary>
    Protected WithEvents hidpdsubcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidSrslno control.
    '''</summary>
    Protected WithEvents hidSrslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidbmcslno control.
    '''</summary>
    Protected WithEvents hidbmcslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtNeutro control.
    '''</summary>
    Protected WithEvents txtNeutro As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtlymph control.
    '''</summary>
    Protected WithEvents txtlymph As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txteosin control.
    '''</summary>
    Protected WithEvents txteosin As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtmono control.
    '''</summary>
    Protected WithEvents txtmono As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtbaso control.
    '''</summary>
    Protected WithEvents txtbaso As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtblast control.
    '''</summary>
    Protected WithEvents txtblast As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtpmyelo control.
    '''</summary>
    Protected WithEvents txtpmyelo As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtmyelo control.
    '''</summary>
    Protected WithEvents txtmyelo As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtmmyelo control.
    '''</summary>
    Protected WithEvents txtmmyelo As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtstab control.
    '''</summary>
    Protected WithEvents txtstab As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''txtremarks control.
    '''</summary>
    Protected WithEvents txtremarks As Global.System.Web.UI.HtmlControls.HtmlTextArea

    '''<summary>
    '''txtlabtech control.
    '''</summary>
    Protected WithEvents txtlabtech As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hidlabtechcode control.
    '''</summary>
    Protected WithEvents hidlabtechcode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''chkhideresult control.
    '''</summary>
    Protected WithEvents chkhideresult As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''chkprovisionalresult control.
    '''</summary>
    Protected WithEvents chkprovisionalresult As Global.System.Web.UI.HtmlControls.HtmlInputCheckBox

    '''<summary>
    '''lblprovisional control.
    '''</summary>
    Protected WithEvents lblprovisional As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''btnViewpreResult control.
    '''</summary>
    Protected WithEvents btnViewpreResult As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnSave control.
    '''</summary>
    Protected WithEvents btnSave As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnPrint control.
    '''</summary>
    Protected WithEvents btnPrint As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnclose control.
    '''</summary>
    Protected WithEvents btnclose As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnTempSave control.
    '''</summary>
    Protected WithEvents btnTempSave As Global.System.Web.UI.HtmlControls.HtmlInputSubmit

    '''<summary>
    '''updMessage control.
    '''</summary>
    Protected WithEvents updMessage As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class
