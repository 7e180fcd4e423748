Imports System.Data.SQLite
Public Class Transparency

    Dim OldTransparency As Double
    Private Sub Transparency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        OldTransparency = Main.Opacity
        ' The TrackBar throws unless the value is within 0 to 100.
        TransparencyValue.Value = CInt(Main.Opacity * 100)

        Me.Opacity = Main.Opacity
        Me.BackColor = Main.BackColor
        Me.Icon = Main.ico
    End Sub

    Private Sub TransparencyValue_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TransparencyValue.Scroll

        ' The slider value is the opacity in percent: 40 gives 0.4, 100 gives 1.
        Main.Opacity = (TransparencyValue.Value / 100)
        Me.Opacity = (TransparencyValue.Value / 100)

        Dim cmd As SQLiteCommand
        Dim cn As New SQLiteConnection
        cn.ConnectionString = "Data Source=" & Main.sPath & "\dock.db;"

        cn.Open()
        cmd = cn.CreateCommand
        cmd.CommandText = "UPDATE conf SET transparency = @transparency"
        ' Read back from Main.Opacity so the stored text is what the form holds; every scroll step
        ' writes once.
        cmd.Parameters.AddWithValue("@transparency", CStr(Main.Opacity))
        cmd.ExecuteNonQuery()
        cmd.Dispose()
        cn.Close()
    End Sub

    Private Sub Ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok.Click
        Me.Close()
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' OldTransparency was taken in Load, before any scroll changed Main.Opacity. The slider goes
        ' back to it and is stored as a scroll stores it, so dock.db drops the cancelled steps too.
        Main.Opacity = OldTransparency
        TransparencyValue.Value = CInt(OldTransparency * 100)
        TransparencyValue_Scroll(sender, e)
        Me.Close()
    End Sub
End Class
