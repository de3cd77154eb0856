Public Class DefaultTextHandler

    Public Shared lTb As New Dictionary(Of String, Tuple(Of TextBox, String))

    ''' <summary>
    ''' Note: Do not manually add Handlers for the given Textbox! They will be added here!
    ''' </summary>
    Public Shared Sub Add(ByVal tb As TextBox, ByVal DefaultText As String)

        ' Keyed by Name: a box registered under the same Name is removed first, so handlers are
        ' never attached twice and the newest box gets the hint.
        If lTb.ContainsKey(tb.Name) Then Remove(lTb.Item(tb.Name).Item1)

        lTb.Add(tb.Name, New Tuple(Of TextBox, String)(tb, DefaultText))

        AddHandler tb.GotFocus, AddressOf TBGotFocus
        AddHandler tb.LostFocus, AddressOf TBLostFocus

        If tb.Text = String.Empty Then
            tb.Text = DefaultText
        End If

    End Sub

    Public Shared Sub Remove(ByVal tb As TextBox)

        If lTb.ContainsKey(tb.Name) Then

            RemoveHandler tb.LostFocus, AddressOf TBLostFocus
            RemoveHandler tb.GotFocus, AddressOf TBGotFocus
            lTb.Remove(tb.Name)

        End If

    End Sub

    Private Shared Sub TBGotFocus(ByVal sender As Object, ByVal e As EventArgs)

        Dim tb As TextBox = CType(sender, TextBox)

        If lTb.ContainsKey(tb.Name) Then
            Dim DefaultText As String = lTb.Item(tb.Name).Item2

            ' Text equal to the hint counts as the hint and is cleared, even if the user typed it.
            If tb.Text = DefaultText Then
                tb.Text = String.Empty
            End If
        End If

    End Sub

    Private Shared Sub TBLostFocus(ByVal sender As Object, ByVal e As EventArgs)

        Dim tb As TextBox = CType(sender, TextBox)

        If lTb.ContainsKey(tb.Name) Then
            Dim DefaultText As String = lTb.Item(tb.Name).Item2

            If tb.Text = String.Empty Then
                tb.Text = DefaultText
            End If
        End If

    End Sub

    Public Shared Sub RemoveAll()
        ' Iterate a copy, because Remove deletes from lTb, and changing a Dictionary while
        ' enumerating it throws.
        For Each pair As KeyValuePair(Of String, Tuple(Of TextBox, String)) In lTb.ToList()
            Remove(pair.Value.Item1)
        Next
    End Sub

End Class
