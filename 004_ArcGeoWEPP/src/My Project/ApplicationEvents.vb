Namespace My

    Partial Friend Class MyApplication

        ' The install folder is the current one; its directory information is asked for once.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            If Not IO.File.Exists(CurDir() & "\GeoWEPPDirInfo.txt") Then GWMeat.CreateDirInfo(CurDir())
        End Sub

    End Class
End Namespace
