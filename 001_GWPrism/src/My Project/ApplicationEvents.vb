Namespace My

    Partial Friend Class MyApplication

        ' Started in the project folder with the outlet's latitude and longitude (west negative) as
        ' its arguments. The project's GeoWEPPDirInfo.txt names the install folder (line 2), the
        ' model folder (line 5) and the project folder (line 8).
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim DirInfo() As String = IO.File.ReadAllLines(CurDir() & "\GeoWEPPDirInfo.txt")
            GeoWEPPDir = WithSeparator(DirInfo(1))
            WEPPDir = DirInfo(4)
            ProjectDir = WithSeparator(DirInfo(7))
            OutletLat = e.CommandLine(0)
            OutletLong = e.CommandLine(1)
            GettingClimateFile()
            CliSelector.lblCloseSta.Text = Trim(IO.File.ReadAllLines(CliFileName)(0))
        End Sub

        Private Function WithSeparator(ByVal Folder As String) As String
            If Folder.EndsWith("\") Or Folder.EndsWith("/") Then Return Folder
            Return Folder & "\"
        End Function

    End Class
End Namespace
