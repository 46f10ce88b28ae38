' Runs a movable note window backed by one settings value: loading shows the stored note, editing
' swaps the display for a preloaded editor, and saving writes the text back, persists it and swaps
' the views back.
Partial Public Class Window1

    Private Sub Mover_DragDelta(ByVal sender As System.Object, ByVal e As System.Windows.Controls.Primitives.DragDeltaEventArgs)
        ' Drag offsets accumulate, so dragging 10 pixels right moves the window 10 pixels right.
        Me.Left = Me.Left + e.HorizontalChange
        Me.Top = Me.Top + e.VerticalChange
    End Sub

    Private Sub CloseBtn_MouseLeftButtonUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        Me.Close()
    End Sub

    Private Sub EditBtn_MouseLeftButtonUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        NoteTextEdit.Text = NoteText.Text
        NoteText.Visibility = System.Windows.Visibility.Hidden
        NoteTextEdit.Visibility = System.Windows.Visibility.Visible
    End Sub

    Private Sub SaveBtnCanvas_MouseLeftButtonUp(ByVal sender As Object, ByVal e As System.Windows.Input.MouseButtonEventArgs)
        NoteText.Text = NoteTextEdit.Text
        My.Settings.Note = NoteText.Text
        ' Persisting here lets the next load show this text.
        My.Settings.Save()
        NoteTextEdit.Visibility = System.Windows.Visibility.Hidden
        NoteText.Visibility = System.Windows.Visibility.Visible
    End Sub

    Private Sub Window_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
        NoteText.Text = My.Settings.Note
    End Sub
End Class
