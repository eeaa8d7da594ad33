' Stand-in for Microsoft.VisualBasic's MsgBox, which throws under the web server (there is no
' desktop to show a dialog on). The pages' calls bind to this one, since it lies in their own
' namespace: it shows the prompt to the browser as an alert on the current page and answers with
' the dialog's first button (Ok, Yes, Retry, Abort), so confirmations go on as if accepted.
Imports System.Web
Imports System.Web.UI

Public Module MsgBoxWeb
    Public Function MsgBox(ByVal Prompt As Object, Optional ByVal Buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional ByVal Title As Object = Nothing) As MsgBoxResult
        Dim pagina As Page = TryCast(HttpContext.Current.Handler, Page)
        Dim texto As String = CStr(Prompt)
        If pagina IsNot Nothing Then
            ScriptManager.RegisterStartupScript(pagina, GetType(MsgBoxWeb), texto, "alert(" & HttpUtility.JavaScriptStringEncode(texto, True) & ");", True)
        End If
        Select Case Buttons And 7
            Case MsgBoxStyle.AbortRetryIgnore
                Return MsgBoxResult.Abort
            Case MsgBoxStyle.YesNoCancel, MsgBoxStyle.YesNo
                Return MsgBoxResult.Yes
            Case MsgBoxStyle.RetryCancel
                Return MsgBoxResult.Retry
            Case Else
                Return MsgBoxResult.Ok
        End Select
    End Function
End Module
