Imports System.Data.SQLite
Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports WindowsApplication1

' My.Forms keeps one Main and one of each dialog a thread, so each Run starts the dock afresh, on a
' thread of its own, over the folder it is given: two runs on one folder are a restart.
Module Dock
    Function NewFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Sub Run(ByVal folder As String, ByVal body As Action(Of Main, WindowsApplication1.My.MyProject.MyForms))
        Dim failure As Exception = Nothing
        Dim thread As New Thread(Sub()
                                     Try
                                         Dim forms = WindowsApplication1.My.MyProject.Forms
                                         forms.Main.sPath = folder
                                         forms.Main.Show()
                                         body(forms.Main, forms)
                                         forms.Main.Close()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub)
        thread.SetApartmentState(ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString)
    End Sub

    ' Runs click and gives the text of the message box that it shows, which a timer reads and closes
    ' (Mono's message box keeps its text in msgbox_text).
    Function MessageOf(ByVal click As Action) As String
        Dim text As String = Nothing
        Dim timer As New System.Windows.Forms.Timer
        timer.Interval = 100
        AddHandler timer.Tick, Sub()
                                   For Each form As Form In Application.OpenForms
                                       Dim field As FieldInfo = form.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If field IsNot Nothing Then
                                           text = field.GetValue(form)
                                           form.Close()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return text
    End Function

    ' Moves a slider as a user does: its value changes, then it raises Scroll.
    Sub Scroll(ByVal slider As TrackBar, ByVal value As Integer)
        slider.Value = value
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(slider, {EventArgs.Empty})
    End Sub

    ' Opens a control's context menu as a right click does: Windows Forms sends it WM_CONTEXTMENU.
    Sub RightClick(ByVal control As Control)
        Dim message As Message = Message.Create(control.Handle, &H7B, control.Handle, New IntPtr(-1))
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {message})
    End Sub

    ' The first column of the first row that sql gives, with values in place of its ? marks.
    Function Scalar(ByVal folder As String, ByVal sql As String, ByVal ParamArray values As Object()) As Object
        Using cn As New SQLiteConnection("Data Source=" & folder & "\dock.db;")
            cn.Open()
            Using cmd As SQLiteCommand = cn.CreateCommand
                cmd.CommandText = sql
                For Each value As Object In values
                    cmd.Parameters.AddWithValue(Nothing, value)
                Next
                Return cmd.ExecuteScalar
            End Using
        End Using
    End Function
End Module
