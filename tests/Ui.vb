Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Starts MainForm as the program does and acts on it as its user would: modal dialogs are
''' answered by a timer, and handlers that only a key, a drop or a double-click reaches are
''' invoked by name.
''' </summary>
Friend Module Ui

    ''' <summary>The timer answering dialogs; a new start or a new answer ends the one before.</summary>
    Private answering As System.Windows.Forms.Timer

    Function NewFolder() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>Starts the program in a new current folder, with this INI content if given.</summary>
    Function Start(Optional ini As String = Nothing) As MainForm
        Environment.CurrentDirectory = NewFolder()
        If ini IsNot Nothing Then File.WriteAllText("EPLANDATAImport.INI", ini)
        Return Restart()
    End Function

    ''' <summary>Starts the program again in the current folder, on a system of neither language.</summary>
    Function Restart() As MainForm
        answering?.Stop()
        Thread.CurrentThread.CurrentCulture = CultureInfo.InvariantCulture
        Thread.CurrentThread.CurrentUICulture = CultureInfo.InvariantCulture
        Dim f As New MainForm()
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Answers the modal dialogs that the next steps open, in turn, one answer each. The list
    ''' returned collects what each dialog showed: its caption and, for a message box, its text.
    ''' A dialog counts as answered until it hides: the folder dialog shows the same form again.
    ''' </summary>
    Function Answer(ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim shown As New List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim answered As New HashSet(Of Form)
        answering?.Stop()
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
        answering = timer
        AddHandler timer.Tick,
            Sub()
                Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(d) d.Modal AndAlso Not answered.Contains(d))
                If dialog Is Nothing Then Return
                answered.Add(dialog)
                AddHandler dialog.VisibleChanged, Sub() answered.Remove(dialog)
                Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                shown.Add(dialog.Text & If(text Is Nothing, "", ": " & CStr(text.GetValue(dialog))))
                If pending.Count = 1 Then timer.Stop()
                pending.Dequeue()(dialog)
            End Sub
        timer.Start()
        Return shown
    End Function

    Function Reply(result As DialogResult) As Action(Of Form)
        Return Sub(d) d.DialogResult = result
    End Function

    Sub Raise(f As MainForm, handler As String, sender As Object, e As EventArgs)
        GetType(MainForm).GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {sender, e})
    End Sub

    ''' <summary>Types the lines into the article box and presses Enter.</summary>
    Sub Type(f As MainForm, ParamArray lines() As String)
        f.TextBox_ArticleNumber.Text = String.Join(vbCrLf, lines)
        Raise(f, "TextBox_ArticleNumber_KeyDown", f.TextBox_ArticleNumber, New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>The article numbers the grid shows, sorted.</summary>
    Function Grid(f As MainForm) As String()
        Return f.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value)).OrderBy(Function(n) n).ToArray()
    End Function

End Module
