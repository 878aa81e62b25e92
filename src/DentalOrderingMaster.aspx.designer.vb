Partial Public Class EMR_DentalOrderingMaster

    '''<summary>
    '''ScriptManager2 control.
    '''</summary>
    Protected WithEvents ScriptManager2 As Global.System.Web.UI.ScriptManager

    '''<summary>
    '''updateProgress1 control.
    '''</summary>
    Protected WithEvents updateProgress1 As Global.System.Web.UI.UpdateProgress

    '''<summary>
    '''ImageUpload control.
    '''</summary>
    Protected WithEvents ImageUpload As Global.System.Web.UI.WebControls.FileUpload

    '''<summary>
    '''opnDentType control.
    '''</summary>
    Protected WithEvents opnDentType As Global.System.Web.UI.WebControls.DropDownList

    '''<summary>
    '''btAdd control.
    '''</summary>
    Protected WithEvents btAdd As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''ImgRadimage control.
    '''</summary>
    Protected WithEvents ImgRadimage As Global.System.Web.UI.HtmlControls.HtmlImage

    '''<summary>
    '''txtCoords control.
    '''</summary>
    Protected WithEvents txtCoords As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtprevposX control.
    '''</summary>
    Protected WithEvents txtprevposX As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtFilename control.
    '''</summary>
    Protected WithEvents txtFilename As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''txtFilenameStatus control.
    '''</summary>
    Protected WithEvents txtFilenameStatus As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''lblToothDesc control.
    '''</summary>
    Protected WithEvents lblToothDesc As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''txtToothDesc control.
    '''</summary>
    Protected WithEvents txtToothDesc As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''hdnToothDesc control.
    '''</summary>
    Protected WithEvents hdnToothDesc As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''lblToothNo control.
    '''</summary>
    Protected WithEvents lblToothNo As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''txtToothNo control.
    '''</summary>
    Protected WithEvents txtToothNo As Global.System.Web.UI.HtmlControls.HtmlInputText

    '''<summary>
    '''lblRadStatus control.
    '''</summary>
    Protected WithEvents lblRadStatus As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''optRadStatus control.
    '''</summary>
    Protected WithEvents optRadStatus As Global.System.Web.UI.HtmlControls.HtmlSelect

    '''<summary>
    '''hdnRadType control.
    '''</summary>
    Protected WithEvents hdnRadType As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hdnMode control.
    '''</summary>
    Protected WithEvents hdnMode As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''RptrDentDetailsEntry control.
    '''</summary>
    Protected WithEvents RptrDentDetailsEntry As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''hidDetail control.
    '''</summary>
    Protected WithEvents hidDetail As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''hidMstCoords control.
    '''</summary>
    Protected WithEvents hidMstCoords As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    '''<summary>
    '''UpdatePanel1 control.
    '''</summary>
    Protected WithEvents UpdatePanel1 As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''AddTooth control.
    '''</summary>
    Protected WithEvents AddTooth As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnRadDetSave control.
    '''</summary>
    Protected WithEvents btnRadDetSave As Global.System.Web.UI.WebControls.Button

    '''<summary>
    '''btnView control.
    '''</summary>
    Protected WithEvents btnView As Global.System.Web.UI.HtmlControls.HtmlInputButton

    '''<summary>
    '''btnRadDetClose control.
    '''</summary>
    Protected WithEvents btnRadDetClose As Global.System.Web.UI.HtmlControls.HtmlButton

    '''<summary>
    '''btnDummy control.
    '''</summary>
    Protected WithEvents btnDummy As Global.System.Web.UI.HtmlControls.HtmlButton

    '''<summary>
    '''btnChangeImg control.
    '''</summary>
    Protected WithEvents btnChangeImg As Global.System.Web.UI.HtmlControls.HtmlButton

    '''<summary>
    '''Btnradtype control.
    '''</summary>
    Protected WithEvents Btnradtype As Global.System.Web.UI.HtmlControls.HtmlButton

    '''<summary>
    '''imgotheradvice control.
    '''</summary>
    Protected WithEvents imgotheradvice As Global.System.Web.UI.WebControls.ImageButton

    '''<summary>
    '''rptView control.
    '''</summary>
    Protected WithEvents rptView As Global.System.Web.UI.WebControls.Repeater

    '''<summary>
    '''lblOPNoAdvice control.
    '''</summary>
    Protected WithEvents lblOPNoAdvice As Global.System.Web.UI.HtmlControls.HtmlGenericControl

    '''<summary>
    '''Updatepanelother control.
    '''</summary>
    Protected WithEvents Updatepanelother As Global.System.Web.UI.UpdatePanel

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm
End Class
