' Collects a title for a new launcher tab, then adds the page to Main.Launcher and records it in
' dock.db. Save runs CreateTab before CreateButtons, because CreateButtons addresses the page at
' NewIndex, which exists only after CreateTab adds it. Button rows are keyed by the tab's title,
' the same column RenameTab's updates match on.
Imports System.Data.SQLite
Public Class NewTab

    ''' <summary>
    ''' Taken when the form is built, before the page is added, so it equals the new page's
    ''' position: with 3 pages it is 3, the index Add gives the fourth page.
    ''' </summary>
    Dim NewIndex As Integer = Main.Launcher.TabPages.Count

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub NewTab_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Opacity = Main.Opacity
        Me.BackColor = Main.BackColor
        Me.Icon = Main.ico
    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        CreateTab()
        CreateButtons()
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub CreateTab()
        Main.Launcher.TabPages.Add(TabName.Text)

        Dim cmd As SQLiteCommand
        Dim cn As New SQLiteConnection
        cn.ConnectionString = "Data Source=" & Main.sPath & "\dock.db;"
        cn.Open()

        cmd = cn.CreateCommand
        cmd.CommandText = "INSERT INTO tabs VALUES (@title, @index)"
        cmd.Parameters.AddWithValue("@title", TabName.Text)
        cmd.Parameters.AddWithValue("@index", NewIndex)
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cn.Close()
    End Sub
    Private Sub CreateButtons()

        Dim index As Integer = 1
        Dim ButtonIndex As Integer = 1
        Do While index <= 9
            Dim launchers As New Button

            Main.Launcher.TabPages(NewIndex).Controls.Add(launchers)
            launchers.Width = 32
            launchers.Height = 32
            ' Buttons sit in one row 32 pixels apart after a 10-pixel margin, so button 3 lands at
            ' x = 2*32+10 = 74.
            launchers.Location = New System.Drawing.Point(((index - 1) * 32) + 10, 10)

            launchers.Text = index
            AddHandler launchers.Click, AddressOf Main.Launchers_Click
            index += 1
        Loop
        Dim cn As New SQLiteConnection
        cn.ConnectionString = "Data Source=" & Main.sPath & "\dock.db;"
        cn.Open()
        Dim cmd As SQLiteCommand
        Do While ButtonIndex <= 9 'Create the 9 settings by default
            cmd = cn.CreateCommand
            ' One row for each button number from 1 to 9, with two empty columns, tied to the tab
            ' by its title.
            cmd.CommandText = "INSERT INTO buttons VALUES (@index,'','',@tab)"
            cmd.Parameters.AddWithValue("@index", ButtonIndex)
            cmd.Parameters.AddWithValue("@tab", TabName.Text)
            cmd.ExecuteNonQuery()
            cmd.Dispose()
            ButtonIndex += 1
        Loop

        cn.Close()

    End Sub

End Class
