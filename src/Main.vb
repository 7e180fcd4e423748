Imports System.Data.SQLite
Public Class Main

    ' The folder that holds dock.db: the program's own.
    Public sPath As String = Application.StartupPath
    Public ico As Icon

    ' The button being edited and its row, set before EditEntry is shown.
    Public btnName As String = ""
    Public btnPath As String = ""
    Public btnId As String = ""
    Public btnCtrl As Button

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ico = Me.Icon

        Dim cmd As SQLiteCommand
        Dim cn As New SQLiteConnection
        cn.ConnectionString = "Data Source=" & sPath & "\dock.db;"
        cn.Open()
        cmd = cn.CreateCommand
        ' Each statement is idempotent, so a restart keeps its tabs and buttons; conf gets its
        ' single row of 1 only while empty, which is why a fresh folder opens fully opaque and a
        ' stored value survives later starts.
        cmd.CommandText = "CREATE TABLE IF NOT EXISTS tabs (title TEXT, [index] INTEGER);" & _
            "CREATE TABLE IF NOT EXISTS buttons (id INTEGER, name TEXT, path TEXT, tab TEXT);" & _
            "CREATE TABLE IF NOT EXISTS conf (transparency REAL);" & _
            "INSERT INTO conf SELECT 1 WHERE NOT EXISTS (SELECT * FROM conf)"
        cmd.ExecuteNonQuery()

        cmd.CommandText = "SELECT transparency FROM conf"
        ' The value comes from the one conf row; the Transparency dialog keeps it between 0 and 1,
        ' with 0.4 standing for a slider at 40.
        Me.Opacity = CDbl(cmd.ExecuteScalar)

        ' Tabs with equal [index] keep their insertion order through rowid; with Tools at 0 and
        ' Games at 1, Tools comes first whatever order they were inserted in.
        cmd.CommandText = "SELECT title FROM tabs ORDER BY [index], rowid"
        Dim reader As SQLiteDataReader = cmd.ExecuteReader
        Do While reader.Read
            ' The page's text is the title, and later queries match it against buttons.tab, so a
            ' tab is known by its title alone.
            Launcher.TabPages.Add(reader("title"))
        Loop
        reader.Close()
        cmd.Dispose()

        For Each page As TabPage In Launcher.TabPages
            ' The same nine buttons that NewTab.CreateButtons lays out.
            For index As Integer = 1 To 9
                Dim launchers As New Button
                page.Controls.Add(launchers)
                launchers.Width = 32
                launchers.Height = 32
                ' Buttons sit 32 pixels apart from x = 10, so button 3 lands at x = 74; the number
                ' in Text is what LoadEntry later reads back as the row id.
                launchers.Location = New System.Drawing.Point(((index - 1) * 32) + 10, 10)
                launchers.Text = index
                AddHandler launchers.Click, AddressOf Launchers_Click
            Next

            cmd = cn.CreateCommand
            cmd.CommandText = "SELECT id, name, path FROM buttons WHERE tab = @tab"
            cmd.Parameters.AddWithValue("@tab", page.Text)
            reader = cmd.ExecuteReader
            Do While reader.Read
                ' Rows with an empty path are skipped, so such a button keeps only its number, no
                ' tooltip and no menu.
                If reader("path").ToString <> "" Then
                    ' Button n is Controls(n - 1) because the nine buttons were added first, in
                    ' order 1 to 9; an id outside 1 to 9 has no control at that position.
                    Dim launchers As Button = page.Controls(CInt(reader("id")) - 1)
                    ' A program that is gone keeps its name and menu, but has no icon to show.
                    If IO.File.Exists(reader("path")) Then launchers.Image = Icon.ExtractAssociatedIcon(reader("path")).ToBitmap
                    ToolTip1.SetToolTip(launchers, reader("name"))
                    ' Only set buttons get this menu, so Edit Entry is offered only where a row
                    ' has a path.
                    launchers.ContextMenuStrip = ContextMenuStrip2
                End If
            Loop
            reader.Close()
            cmd.Dispose()
        Next
        cn.Close()
    End Sub

    ' A set button starts its program; an empty one, or one whose program is gone, opens EditEntry.
    Friend Sub Launchers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' LoadEntry fills btnPath first; an empty path fails File.Exists, just as a missing file
        ' does.
        LoadEntry(sender)
        If IO.File.Exists(btnPath) Then
            Process.Start(btnPath)
        Else
            EditEntry.Show()
        End If
    End Sub

    Private Sub EditEntryItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditEntryItem.Click
        ' SourceControl is the button that was right-clicked, so the menu edits that button.
        LoadEntry(ContextMenuStrip2.SourceControl)
        EditEntry.Show()
    End Sub

    ' Sets btnCtrl, btnId, btnName and btnPath from a button and its row on the selected tab.
    Private Sub LoadEntry(ByVal button As Button)
        btnCtrl = button
        btnId = button.Text
        ' Cleared first, so a button with no row leaves both empty rather than the previous
        ' button's values.
        btnName = ""
        btnPath = ""

        Dim cmd As SQLiteCommand
        Dim cn As New SQLiteConnection
        cn.ConnectionString = "Data Source=" & sPath & "\dock.db;"
        cn.Open()
        cmd = cn.CreateCommand
        cmd.CommandText = "SELECT name, path FROM buttons WHERE id = @id AND tab = @tab"
        cmd.Parameters.AddWithValue("@id", btnId)
        ' The row is looked up on the selected tab, so a button is matched only while its page is
        ' selected.
        cmd.Parameters.AddWithValue("@tab", Launcher.SelectedTab.Text)
        Dim reader As SQLiteDataReader = cmd.ExecuteReader
        If reader.Read Then
            btnName = reader("name").ToString
            btnPath = reader("path").ToString
        End If
        reader.Close()
        cmd.Dispose()
        cn.Close()
    End Sub

    Private Sub NewTabItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewTabItem.Click
        NewTab.Show()
    End Sub

    Private Sub RenameTabItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameTabItem.Click
        RenameTab.Show()
    End Sub

    Private Sub DeleteTabItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteTabItem.Click
        DeleteTab.Show()
    End Sub

    Private Sub TransparencyItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransparencyItem.Click
        Transparency.Show()
    End Sub

    Private Sub AboutItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutItem.Click
        AboutBox.Show()
    End Sub
End Class
