Imports System.Web
Imports System.Web.SessionState

Namespace Stubs

    ''' <summary>STAND-IN for the hospital system's sign-in, which is not part of this project. It checks nothing:
    ''' /SignIn.axd?UserCode=...&amp;UserName=...&amp;HoCode=...&amp;ReturnUrl=... puts the three values into the
    ''' session, as the real sign-in does, and redirects to ReturnUrl.</summary>
    Public Class SignInHandler
        Implements IHttpHandler, IRequiresSessionState

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
            context.Session("UserCode") = context.Request("UserCode")
            context.Session("UserName") = context.Request("UserName")
            context.Session("HoCode") = context.Request("HoCode")
            context.Response.Redirect(If(context.Request("ReturnUrl"), "/"), False)
        End Sub
    End Class

End Namespace
