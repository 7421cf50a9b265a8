' Builds a MailMessage from the SendList row set in Row, so Row must be assigned before
' GetMailMessage is called. To, CC and Bcc are comma-separated lists added one address at a time,
' while From and ReplyTo are single addresses. Subject and body are copied when not null. A
' malformed address does not stop the build: it sets that field's State column on the row to 1 and
' processing continues, so callers can read the flags afterwards. Any other unexpected failure
' shows a message.
Imports System.Net.Mail
Public Class MessageRowConverter

    ''' <summary>
    ''' The converter reads this row and also writes the State flags back into it.
    ''' </summary>
    Private _Row As MyDBDataSet.SendListRow

    Public Property Row() As MyDBDataSet.SendListRow
        Get
            Return _Row
        End Get
        Set(ByVal value As MyDBDataSet.SendListRow)
            _Row = value
        End Set
    End Property

    Public Function GetMailMessage() As MailMessage
        Try
            Dim msg As New System.Net.Mail.MailMessage
            If Not _Row.Is_ToNull Then
                For Each address As String In _Row._To.Split(CType(",", Char))
                    Try : msg.To.Add(address)
                    Catch eF As FormatException : _Row.StateTo = 1
                    Catch eA As ArgumentException
                    Catch ex As Exception : MessageBox.Show(ex.ToString)
                    End Try
                Next
            End If
            If Not _Row.IsCCNull Then
                For Each address As String In _Row.CC.Split(CType(",", Char))
                    Try : msg.CC.Add(address)
                    Catch eF As FormatException : _Row.StateCC = 1
                    Catch eA As ArgumentException
                    Catch ex As Exception : MessageBox.Show(ex.ToString)
                    End Try
                Next
            End If
            If Not _Row.IsBccNull Then
                For Each address As String In _Row.Bcc.Split(CType(",", Char))
                    Try : msg.Bcc.Add(address)
                    Catch eF As FormatException : _Row.StateBcc = 1
                    Catch eA As ArgumentException
                    Catch ex As Exception : MessageBox.Show(ex.ToString)
                    End Try
                Next
            End If
            If Not _Row.IsFromNull Then
                ' Unlike ReplyTo, From has no ArgumentException handler, so such an error reaches
                ' the general handler and shows a message.
                Try : msg.From = New MailAddress(_Row.From)
                Catch eF As FormatException : _Row.StateFrom = 1
                Catch ex As Exception : MessageBox.Show(ex.ToString)
                End Try
            End If
            If Not _Row.IsReplyToNull Then
                Try : msg.ReplyTo = New MailAddress(_Row.ReplyTo)
                Catch eF As FormatException : _Row.StateReplyTo = 1
                Catch eA As ArgumentException
                Catch ex As Exception : MessageBox.Show(ex.ToString)
                End Try
            End If

            If Not _Row.IsSubjectNull Then msg.Subject = _Row.Subject
            If Not _Row.IsBodyNull Then msg.Body = _Row.Body
            ' The returned message can lack recipients whose addresses failed. It is Nothing only
            ' if the outer handler fires, for example when Row was never set.
            Return msg

        Catch ex As Exception : MessageBox.Show(ex.ToString) : Return Nothing
        End Try
    End Function
End Class
