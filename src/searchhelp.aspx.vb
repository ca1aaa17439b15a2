Option Strict On
Option Explicit On

Partial Class help_searchhelp
    Inherits System.Web.UI.Page

End Class
