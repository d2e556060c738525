' Stand-in for My.Computer.Network.DownloadFile, whose progress dialog (showUI True) fails under
' Mono's Visual Basic runtime. Compiled into the updater, whose My.Computer shadows Network with it:
' it downloads with the same arguments and, with showUI, shows a small progress window whose Cancel
' ends the download with OperationCanceledException, as the runtime does.
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property Network() As NetworkStandIn
            Get
                Return New NetworkStandIn
            End Get
        End Property

    End Class

    Friend Class NetworkStandIn

        Public Sub DownloadFile(ByVal address As String, ByVal destinationFileName As String, ByVal userName As String, ByVal password As String, ByVal showUI As Boolean, ByVal connectionTimeout As Integer, ByVal overwrite As Boolean)
            If overwrite = False AndAlso IO.File.Exists(destinationFileName) Then
                Throw New IO.IOException("The file '" & destinationFileName & "' already exists.")
            End If
            Dim client As New Net.WebClient
            If userName <> "" Then client.Credentials = New Net.NetworkCredential(userName, password)
            If showUI = False Then
                client.DownloadFile(address, destinationFileName)
                Return
            End If

            Dim window As New Form With {.Text = "Downloading " & address, .ClientSize = New Size(360, 80),
                                         .FormBorderStyle = FormBorderStyle.FixedDialog, .ControlBox = False,
                                         .StartPosition = FormStartPosition.CenterScreen}
            Dim bar As New ProgressBar With {.Location = New Point(12, 12), .Size = New Size(336, 20)}
            Dim cancel As New Button With {.Text = "Cancel", .Location = New Point(273, 45)}
            Dim timeout As New Timer With {.Interval = connectionTimeout}
            window.Controls.AddRange({bar, cancel})
            Dim failure As Exception = Nothing
            Dim timedOut As Boolean = False
            AddHandler client.DownloadProgressChanged, Sub(s, e) bar.Value = e.ProgressPercentage
            AddHandler client.DownloadFileCompleted, Sub(s, e)
                                                         timeout.Stop()
                                                         If e.Cancelled Then
                                                             failure = If(timedOut, New TimeoutException("The operation has timed out."), New OperationCanceledException())
                                                         Else
                                                             failure = e.Error
                                                         End If
                                                         window.Close()
                                                     End Sub
            AddHandler cancel.Click, Sub() client.CancelAsync()
            AddHandler timeout.Tick, Sub()
                                         timedOut = True
                                         client.CancelAsync()
                                     End Sub
            AddHandler window.Shown, Sub()
                                         timeout.Start()
                                         client.DownloadFileAsync(New Uri(address), destinationFileName)
                                     End Sub
            window.ShowDialog()
            window.Dispose()
            If failure IsNot Nothing Then Throw failure
        End Sub

    End Class

End Namespace
