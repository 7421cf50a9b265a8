''' <summary>
''' Makes its check boxes behave like radio buttons: Add wires each box's CheckedChanged event to
''' one handler before storing it, and when a box becomes checked the handler clears every other box
''' in the list. The resulting unchecked events exit early, and any exception is shown in a message
''' box.
''' </summary>
Public Class CheckBoxGroup
    Inherits List(Of CheckBox)

    Sub New()
        MyBase.New()
    End Sub

    Sub New(ByVal checkbox1 As CheckBox, ByVal checkbox2 As CheckBox)
        Add(checkbox1)
        Add(checkbox2)
    End Sub

    Sub Add(ByRef checkbox As CheckBox)
        Try
            AddHandler checkbox.CheckedChanged, AddressOf Me.CheckedChanged
            MyBase.Add(checkbox)

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Private Sub CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Dim activebox As CheckBox
            activebox = sender
            If Not activebox.Checked Then Exit Sub
            For Each cb As CheckBox In Me
                If Not Object.Equals(cb, activebox) Then
                    cb.Checked = False
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class
