Partial Public Class Home

    '''<summary>Form1 control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>navTable control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents navTable As Global.System.Web.UI.HtmlControls.HtmlTable

    '''<summary>tdSubmit control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdSubmit As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>tdSubmitRequestImg control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdSubmitRequestImg As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>Image1 control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Image1 As Global.System.Web.UI.WebControls.Image

    '''<summary>tdRequestHistoryImg control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdRequestHistoryImg As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>Image2 control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Image2 As Global.System.Web.UI.WebControls.Image

    '''<summary>trWO control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents trWO As Global.System.Web.UI.HtmlControls.HtmlTableRow

    '''<summary>tdWorkOrdersImg control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdWorkOrdersImg As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>Image3 control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Image3 As Global.System.Web.UI.WebControls.Image

    '''<summary>tdKnowledgebaseImg control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdKnowledgebaseImg As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>Image4 control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Image4 As Global.System.Web.UI.WebControls.Image

    '''<summary>tdBulletinImg control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdBulletinImg As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>Image5 control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Image5 As Global.System.Web.UI.WebControls.Image

    '''<summary>tdAccountImg control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdAccountImg As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>Image6 control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Image6 As Global.System.Web.UI.WebControls.Image

    '''<summary>tdAboutImg control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdAboutImg As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>Image7 control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents Image7 As Global.System.Web.UI.WebControls.Image

    '''<summary>tdCenter control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdCenter As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>lblSubmit control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblSubmit As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>lblHistory control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblHistory As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>lblWorkOrders control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblWorkOrders As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>lblSearch control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblSearch As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>lblBulletins control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblBulletins As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>lblLogOff control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblLogOff As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>lblSettings control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblSettings As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>lblAbout control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents lblAbout As Global.System.Web.UI.WebControls.HyperLink

    '''<summary>tdLeft control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdLeft As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdTop control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdTop As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdTableBorderLeft control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdTableBorderLeft As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdTableBorderLeft3 control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdTableBorderLeft3 As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdTableBorderLeft2 control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdTableBorderLeft2 As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tableLeft control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tableLeft As Global.System.Web.UI.HtmlControls.HtmlTable

    '''<summary>tdLeftMain control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdLeftMain As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdTopLowerBorder control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdTopLowerBorder As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tableMain control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tableMain As Global.System.Web.UI.HtmlControls.HtmlTable

    '''<summary>tdAbout control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdAbout As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdAccountSettings control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdAccountSettings As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdBulletins control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdBulletins As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdKnowledgeBase control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdKnowledgeBase As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdWorkOrders control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdWorkOrders As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdRequestHistory control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdRequestHistory As Global.System.Web.UI.HtmlControls.HtmlTableCell

    '''<summary>tdSubmitRequest control.</summary>
    '''<remarks>
    '''Auto-generated field.
    '''To modify move field declaration from designer file to code-behind file.
    '''</remarks>
    Protected WithEvents tdSubmitRequest As Global.System.Web.UI.HtmlControls.HtmlTableCell
End Class
