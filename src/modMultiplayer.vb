Module modMultiplayer

    ''' <summary>
    ''' Downloads sFile from the FTP site, appends it locally, then deletes it on the server. A
    ''' WebException is reported to the player; file errors still propagate.
    ''' </summary>
    Public Sub DownloadFiles(sFile As String)
        Dim sSave As String
        Dim sFilePath As String
        Dim sFTP As String
        Dim sUser As String
        Dim sPass As String

        ' The save name and sFile are joined with no separator between them.
        sSave = My.Application.Info.DirectoryPath & "\Multiplayer\" & GameFile.GetSaveName & sFile
        sFilePath = sFile
        sFTP = GameFile.GetFTPSite
        sUser = GameFile.GetFTPUser
        sPass = GameFile.GetFTPPassword

        Try
            Dim ftpSource As Net.FtpWebRequest
            ' sFile is appended directly, so the site string must already end with a slash.
            Dim strSource As String = sFTP & sFilePath

            ftpSource = DirectCast(Net.WebRequest.Create(strSource), Net.FtpWebRequest)
            ftpSource.Credentials = New Net.NetworkCredential(sUser, sPass)
            ftpSource.KeepAlive = False
            ftpSource.UseBinary = True
            ftpSource.Method = System.Net.WebRequestMethods.Ftp.DownloadFile
            ftpSource.UsePassive = False

            Using ftpResponse As Net.FtpWebResponse = DirectCast(ftpSource.GetResponse(), Net.FtpWebResponse)
                Using sourceStream As IO.Stream = ftpResponse.GetResponseStream()
                    ' Append mode adds to an existing file rather than replacing it.
                    Using targetStream As IO.FileStream = New IO.FileStream(sSave, IO.FileMode.Append)
                        Dim buffer(2047) As Byte
                        Dim readCount As Integer

                        Do
                            readCount = sourceStream.Read(buffer, 0, buffer.Length)
                            ' The final read returns 0, so that last Write writes nothing.
                            targetStream.Write(buffer, 0, readCount)
                        Loop While readCount <> 0

                        sourceStream.Close()
                        targetStream.Flush()
                        targetStream.Close()
                    End Using
                    sourceStream.Close()
                End Using
                ftpResponse.Close()
            End Using
            ' Reached only after a download without exceptions, so a failed transfer leaves the
            ' server copy in place.
            DeleteFTP(sFTP, sFilePath, sUser, sPass)
        Catch ex As Net.WebException
            MsgBox("Could not download " & sFile & " from the FTP site.")
        End Try
    End Sub

    ''' <summary>
    ''' A failed delete is reported to the player, as the file stays on the site and is appended
    ''' again by the next download.
    ''' </summary>
    Private Sub DeleteFTP(ByVal sFTP As String, ByVal sFileName As String, ByVal sUser As String, ByVal sPass As String)

        Try
            ' Get the object used to communicate with the server.
            Dim ftpSource As Net.FtpWebRequest
            Dim response As Net.FtpWebResponse
            Dim strSource As String = sFTP & sFileName

            ftpSource = DirectCast(Net.WebRequest.Create(strSource), Net.FtpWebRequest)
            ftpSource.Credentials = New Net.NetworkCredential(sUser, sPass)
            ftpSource.Method = System.Net.WebRequestMethods.Ftp.DeleteFile

            response = DirectCast(ftpSource.GetResponse(), Net.FtpWebResponse)

            Console.WriteLine("Delete status: {0}", response.StatusDescription)

            response.Close()

        Catch ex As Exception
            MsgBox("Could not delete " & sFileName & " on the FTP site.")
        End Try
    End Sub
End Module
