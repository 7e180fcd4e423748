Imports System.Data.SQLite
Public Class DeleteTab
    Private Sub DeleteTab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Opacity = Main.Opacity
        Me.BackColor = Main.BackColor
        Me.Icon = Main.ico

        ' i is the zero-based TabPages index, so items follow tab order and SelectedIndex in
        ' Delete_Click names the same page.
        For i As Integer = 0 To Main.Launcher.TabPages.Count - 1
            CurrentTabs.Items.Add(Main.Launcher.TabPages.Item(i).Text)
        Next

        CurrentTabs.Text = "Choose a Tab"
    End Sub

    Private Sub Delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Delete.Click
        ' Rows are matched by the selected title, so every tab and button sharing that title is
        ' deleted, while only the one page at SelectedIndex leaves the control. Nothing is done until a
        ' tab is chosen.
        If CurrentTabs.SelectedIndex = -1 Then Exit Sub
        DeleteTabSQ()
        DeleteButtons()
        Main.Launcher.TabPages.RemoveAt(CurrentTabs.SelectedIndex)
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub DeleteTabSQ()
        Dim conn As SQLiteConnection = New SQLiteConnection
        conn.ConnectionString = "Data Source=" & Main.sPath & "\dock.db;"
        conn.Open()

        Dim comm As SQLiteCommand = conn.CreateCommand
        comm.CommandText = "DELETE FROM tabs WHERE title = @title"
        comm.Parameters.AddWithValue("@title", CurrentTabs.SelectedItem.ToString)
        comm.ExecuteNonQuery()
        comm.Dispose()

        conn.Close()
    End Sub

    Private Sub DeleteButtons()
        Dim conn As SQLiteConnection = New SQLiteConnection
        conn.ConnectionString = "Data Source=" & Main.sPath & "\dock.db;"
        conn.Open()

        Dim comm As SQLiteCommand = conn.CreateCommand
        comm.CommandText = "DELETE FROM buttons WHERE tab = @tab"
        comm.Parameters.AddWithValue("@tab", CurrentTabs.SelectedItem.ToString)
        comm.ExecuteNonQuery()
        comm.Dispose()

        conn.Close()
    End Sub
End Class
