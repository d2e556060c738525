' Stand-in for My.Computer.Network.DownloadFile, whose progress dialog (showUI True) fails under
' Mono's Visual Basic runtime. Compiled into the updater, whose My.Computer shadows Network with it:
' for the updater's one call (no user name, showUI and overwrite True) it downloads with a small
' progress window whose Cancel ends the download with OperationCanceledException, as the runtime
' does. Mono's Windows Forms drives all windows from one thread, so the window is shown on the
' thread of the updater's main window, modal to it, while the caller's thread waits.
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
            Dim owner As Form = Application.OpenForms.OfType(Of Form1)().First()
            Dim failure As Exception = Nothing
            owner.Invoke(New MethodInvoker(Sub() failure = Download(owner, address, destinationFileName, connectionTimeout)))
            If failure IsNot Nothing Then Throw failure
        End Sub

        Private Function Download(ByVal owner As Form, ByVal address As String, ByVal destinationFileName As String, ByVal connectionTimeout As Integer) As Exception
            Dim client As New Net.WebClient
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
            window.ShowDialog(owner)
            window.Dispose()
            Return failure
        End Function

    End Class

End Namespace
