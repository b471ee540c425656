Imports System.IO

Partial Public Class mainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks for software updates
    ''' </summary>
    Private Sub checkUpdates()
        ' Any failure here, network or otherwise, is swallowed: no message appears and the
        ' application keeps running as if it were up to date.
        Try
            'Check the current software level
            Dim request As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create("http://upgrade.example/LatestSoftware/2X02PC/version.txt"), System.Net.HttpWebRequest)
            Dim onlineFileVersion As String
            Using response As System.Net.HttpWebResponse = DirectCast(request.GetResponse(), System.Net.HttpWebResponse)
                Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                    onlineFileVersion = reader.ReadToEnd()
                End Using
            End Using
            ' The two versions are compared as version numbers, part by part, so the online file
            ' must hold the version in the same numeric format as ProductVersion.
            Dim localVersion As String = Application.ProductVersion()

            'Set the software update flag to false
            softwareUpdateEnd = False

            'Compare the online and local versions
            If New Version(onlineFileVersion.Trim()) > New Version(localVersion) Then
                Select Case MessageBox.Show(RM.GetString("NewVersion", culture), RM.GetString("FenmenexVX2x02", culture),
                        MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    ' End follows Application.Exit so the process stops even if a closing handler
                    ' cancels the exit.
                    Case Windows.Forms.DialogResult.Yes
                        'The user wants to update
                        Dim webAddress As String = "https://software.example/?expand=VX2200"
                        Cursor = Cursors.WaitCursor
                        Process.Start(webAddress)
                        Cursor = Cursors.Default

                        'Set the software update flag to true
                        softwareUpdateEnd = True

                        'Exit the application
                        Application.Exit()
                        End
                    Case Windows.Forms.DialogResult.No
                        'The user does not want to update

                End Select
            Else
                'The application is up to date

            End If

        Catch ex As Exception
            'Catch an exception
        End Try

    End Sub

End Class
