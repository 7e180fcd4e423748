' Edits one launcher button, whose name, path, id and control are read from Main's btn fields.
' Saving writes the name and path to that button's row in dock.db and refreshes the control's
' image and tooltip. Save and Cancel both clear those shared fields.
Imports System.Data.SQLite
Imports System.IO

Public Class EditEntry
    Private Sub EditEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Opacity = Main.Opacity
        Me.BackColor = Main.BackColor
        Me.Icon = Main.ico

        NameBox.Text = Main.btnName
        PathBox.Text = Main.btnPath
    End Sub

    Private Sub BrowsePath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowsePath.Click
        With OpenFileDialog1
            .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            .Title = "Select path to executable"

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                PathBox.Text = .FileName
            End If
        End With
    End Sub

    Private Sub Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Save.Click
        ' And does not short-circuit, so File.Exists always runs. It returns False for an empty
        ' path, so any blank field falls through to the message.
        If NameBox.Text <> "" And PathBox.Text <> "" And File.Exists(PathBox.Text) Then
            Dim conn As SQLiteConnection = New SQLiteConnection
            conn.ConnectionString = "Data Source=" & Main.sPath & "\dock.db;"
            conn.Open()

            Dim comm As SQLiteCommand = conn.CreateCommand
            ' The row must match both btnId and the currently selected tab's title. If either
            ' differs, no row is updated, yet the control is still refreshed.
            comm.CommandText = "UPDATE buttons SET name = @name,path = @path WHERE id = @id and tab = @tab"
            comm.Parameters.AddWithValue("@name", NameBox.Text)
            comm.Parameters.AddWithValue("@path", PathBox.Text)
            comm.Parameters.AddWithValue("@id", Main.btnId)
            comm.Parameters.AddWithValue("@tab", Main.Launcher.SelectedTab.Text)
            comm.ExecuteNonQuery()
            comm.Dispose()

            conn.Close()

            ' ToBitmap makes a separate bitmap, so the extracted icon can be disposed right away.
            Dim iconeEXE As Icon = Icon.ExtractAssociatedIcon(PathBox.Text)
            Main.btnCtrl.Image = iconeEXE.ToBitmap
            iconeEXE.Dispose()
            Main.ToolTip1.SetToolTip(Main.btnCtrl, NameBox.Text)
            Main.ToolTip1.Active = True

            Main.btnName = ""
            Main.btnPath = ""
            Main.btnId = ""
            Main.btnCtrl.ContextMenuStrip = Main.ContextMenuStrip2
            Me.Close()
        Else
            MessageBox.Show("Either a field is blank or file does not exist.")
        End If
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' Clearing here as in Save means the next edit starts from empty fields, whichever way
        ' this form closes.
        Main.btnName = ""
        Main.btnPath = ""
        Main.btnId = ""
        Me.Close()
    End Sub
End Class
