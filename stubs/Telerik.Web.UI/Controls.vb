' Stand-in for Telerik.Web.UI, which no registry here serves: only the controls and members that
' the Search Help page calls.
Namespace Telerik.Web.UI

    ''' <summary>Renders the children parsed into it, where it stands.</summary>
    Public Class RadCodeBlock
        Inherits Control
    End Class

    ''' <summary>The page's script manager; it renders nothing of its own.</summary>
    Public Class RadScriptManager
        Inherits Control

        ''' <summary>In seconds.</summary>
        Public Property AsyncPostBackTimeout As Integer
    End Class

    ''' <summary>A div around its children, with the panel's size and CSS class.</summary>
    Public Class RadAjaxPanel
        Inherits WebControl

        Public Sub New()
            MyBase.New(HtmlTextWriterTag.Div)
        End Sub
    End Class

End Namespace
