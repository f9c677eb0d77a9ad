''' <summary>
''' Gives each new session the hospital code from the HoCode setting.
''' </summary>
Public Class Global_asax
    Inherits HttpApplication

    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        Session("HoCode") = ConfigurationManager.AppSettings("HoCode")
    End Sub

End Class
