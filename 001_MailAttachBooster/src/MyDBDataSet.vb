' Fills default values into each new row of the send list table: a fresh identifier, zeroed state
' columns, timestamps and the current user and machine names.
Partial Class MyDBDataSet
    Partial Class SendListDataTable

        ''' <summary>
        ''' Runs when the table creates a row via NewRow, so callers get a row with these defaults
        ''' already set and can overwrite them.
        ''' </summary>
        Private Sub SendListDataTable_TableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs) Handles Me.TableNewRow
            Try
                Dim row As SendListRow = e.Row

                With row

                    .SendID = Guid.NewGuid()
                    ' All eighteen state columns start at 0.
                    .StateFile0 = 0
                    .StateFile1 = 0
                    .StateFile2 = 0
                    .StateFile3 = 0
                    .StateFile4 = 0
                    .StateFile5 = 0
                    .StateFile6 = 0
                    .StateFile7 = 0
                    .StateFile8 = 0
                    .StateFile9 = 0
                    .StateBcc = 0
                    .StateBody = 0
                    .StateCC = 0
                    .StateFrom = 0
                    .StateReplyTo = 0
                    .StateSend = 0
                    .StateSubject = 0
                    .StateTo = 0
                    ' Each Now() call is separate, so UpdateDT and InsertDT can differ by a tick.
                    .UpdateDT = Now()
                    .InsertDT = Now()
                    .UserName = My.User.Name
                    .ComputerName = My.Computer.Name

                End With

            Catch Ex As Exception
                ' The error is only shown, not rethrown, so the row is still created with whatever
                ' defaults were set before the failure.
                MessageBox.Show(Ex.ToString)
            End Try
        End Sub
    End Class

End Class
