' On startup, fills shared fields on General with the application's version and title, clears the
' license type, then calls General.ValidateLIcentype.
Namespace My
    
    Partial Friend Class MyApplication
        
        Private Sub MyApplication_Startup(sender As Object, e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            General.GB_License_type = ""
            General.GB_continue = True

            General.GB_version = String.Format("Version {0}", My.Application.Info.Version.ToString)
            General.GB_version_only = My.Application.Info.Version.ToString
            General.GB_app_name = My.Application.Info.Title
            General.ValidateLIcentype()
        End Sub
    End Class

End Namespace
