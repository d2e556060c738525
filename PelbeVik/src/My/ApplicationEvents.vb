Namespace My

    Partial Friend Class MyApplication

        ''' <summary>
        ''' Runs before Form1 loads: on the first run the empty database that was installed with the
        ''' program is copied to the user's Contacts folder. When that fails, Form1_Load ends the
        ''' program.
        ''' </summary>
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Try
                If IO.File.Exists(Form1.DestDbPath) = False Then
                    IO.File.Copy(Form1.SourceDbPath, Form1.DestDbPath)
                End If
            Catch ex As Exception
                MessageBox.Show("Unable to create the contacts database." & vbNewLine & ex.Message, "SydaVan Contacts (Beta)", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Form1.apperror = True
            End Try
        End Sub

    End Class

End Namespace
