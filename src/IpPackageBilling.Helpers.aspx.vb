Imports System.Data.SqlClient
Imports Cylaza.Mediware.CAS.Domain
Imports System.Web.Services

Partial Public Class IP_IpPackageBilling
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Each field must match the ID of a control in the page markup exactly, spelling included,
    ''' because ASP.NET binds these fields by ID. Renaming a field or an ID on one side only leaves
    ''' the control unbound or breaks the page build. WithEvents lets handlers attach to these
    ''' controls with Handles clauses.
    ''' </summary>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    ''' <summary>
    ''' The UpdatePanel and UpdateProgress controls on this page need this ScriptManager, so it
    ''' cannot be removed while they remain.
    ''' </summary>
    Protected WithEvents ScriptManger1 As Global.System.Web.UI.ScriptManager
    Protected WithEvents titile As Global.System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents UpdateProgess1 As Global.System.Web.UI.UpdateProgress
    ''' <summary>
    ''' The hidden inputs hold their values across postbacks because the browser sends them back on
    ''' every round trip. Page fields do not survive between requests, so any value needed on a
    ''' later postback has to be stored in one of these. Whatever the browser posts back is what the
    ''' server reads.
    ''' </summary>
    Protected WithEvents hdnMaxView As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents btnPatientSearch As Global.System.Web.UI.WebControls.Button
    Protected WithEvents hidReason As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidSelDays As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidSelRmslno As Global.System.Web.UI.HtmlControls.HtmlInputHidden
    Protected WithEvents hidSelOccupby As Global.System.Web.UI.HtmlControls.HtmlInputHidden

    ''' <summary>
    ''' A new page object is created for every request, postbacks included. This helper is
    ''' therefore built again on each request and keeps nothing from earlier ones.
    ''' </summary>
    Private _genFun As New GenFunction

    ''' <summary>
    ''' The field initializers above run before this constructor body, once for every request.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
