' Renames a launcher tab chosen from a list, changing its title in both dock.db tables and on the
' page itself. Load fills CurrentTabs in page order, so the selected index is also the page index
' that the updates and Save use. Each update opens its own connection to dock.db and closes it
' after one statement.
Imports System.Data.SQLite
Public Class RenameTab

    Private Sub RenameTab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Opacity = Main.Opacity
        Me.BackColor = Main.BackColor
        Me.Icon = Main.ico
        ' The list order mirrors the TabPages order, which is what lets SelectedIndex address a
        ' page.
        For x As Integer = 0 To Main.Launcher.TabPages.Count - 1
            CurrentTabs.Items.Add(Main.Launcher.TabPages(x).Text)
        Next
        CurrentTabs.Text = "Choose a Tab"
    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        ' Both updates match rows by the page's current title, so the page text may change only
        ' after them. Nothing is done until a tab is chosen: SelectedIndex is -1 before.
        If CurrentTabs.SelectedIndex = -1 Then Exit Sub
        DoRename()
        RenameButtons()
        Main.Launcher.TabPages(CurrentTabs.SelectedIndex).Text = TabName.Text
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub
    Private Sub DoRename()

        Dim cmd As SQLiteCommand
        Dim cn As New SQLiteConnection
        cn.ConnectionString = "Data Source=" & Main.sPath & "\dock.db;"

        cn.Open()
        cmd = cn.CreateCommand

        ' Every tabs row holding the old title is changed, so two tabs with the same title would
        ' both take the new one.
        cmd.CommandText = "UPDATE tabs SET title = @newTitle WHERE title = @oldTitle"
        cmd.Parameters.AddWithValue("@newTitle", TabName.Text)
        cmd.Parameters.AddWithValue("@oldTitle", Main.Launcher.TabPages(CurrentTabs.SelectedIndex).Text)

        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cn.Close()
    End Sub
    Private Sub RenameButtons()

        Dim cmd As SQLiteCommand
        Dim cn As New SQLiteConnection
        cn.ConnectionString = "Data Source=" & Main.sPath & "\dock.db;"

        cn.Open()
        cmd = cn.CreateCommand

        ' Moves the tab's button rows to the new title, which keeps them tied to it in the way
        ' NewTab created them.
        cmd.CommandText = "UPDATE buttons SET tab = @newTab WHERE tab = @oldTab"
        cmd.Parameters.AddWithValue("@newTab", TabName.Text)
        cmd.Parameters.AddWithValue("@oldTab", Main.Launcher.TabPages(CurrentTabs.SelectedIndex).Text)

        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cn.Close()
    End Sub
End Class
