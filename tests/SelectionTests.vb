''' <summary>Selecting articles by typing, dropping and leaving the box; clearing; pictures (jobs 3, 4, 5 and 13).</summary>
Public Class SelectionTests

    <Fact>
    Public Sub TypedNumbersAndCodesBecomeOneLineEachAndFilterTheGrid()
        Using f As MainForm = Start()
            ' A product code resolves to its article number, the repeated number is added once,
            ' and unknown text adds nothing; each entry is the number, ';' and CRLF.
            Type(f, "PR01-84x80-C/48x240F-C-100", "0150-1872", "0150-1872", "no such article")
            Assert.Equal("0150-1194;" & vbCrLf & "0150-1872;" & vbCrLf, f.TextBox_ArticleNumber.Text)
            Assert.Equal({"0150-1194", "0150-1872"}, Grid(f))
        End Using
    End Sub

    <Fact>
    Public Sub NumbersAfterAWordAndOtherPrefixesAreFound()
        Using f As MainForm = Start()
            ' A row with a different number prefix shows that matching is not tied to one prefix.
            Dim row As DataRow = f.DataBase.Tables("Table_Article").NewRow()
            row("ArticleNumber") = "0250-0042"
            row("ProductCode") = "ACC-42"
            f.DataBase.Tables("Table_Article").Rows.Add(row)
            Type(f, "Motor 0150-1241", "0250-0042")
            Assert.Equal("0150-1241;" & vbCrLf & "0250-0042;" & vbCrLf, f.TextBox_ArticleNumber.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnScFixtureShowsItsParts()
        Using f As MainForm = Start()
            ' The fixture itself stays in the box, but the grid lists its parts instead of it.
            Type(f, "0150-3527")
            Assert.Equal("0150-3527;" & vbCrLf, f.TextBox_ArticleNumber.Text)
            Assert.Equal({"0150-3447", "0150-3525"}, Grid(f))
        End Using
    End Sub

    <Fact>
    Public Sub DroppedHtmlTextAndTxtFilesAddTheirArticleNumbers()
        Using f As MainForm = Start()
            Dim box As TextBox = f.TextBox_ArticleNumber
            ' HTML, plain text and file drops are each scanned for numbers; 0150-1194 in the
            ' second drop is already selected and is not added again.
            Dim html As New DataObject(DataFormats.Html, "<table><tr><td>0150-1194</td><td>Motor</td></tr>" & vbCrLf & "<tr><td>see 0150-2010<br></td></tr></table>")
            Raise(f, "TextBox_ArticleNumber_DragDrop", box, New DragEventArgs(html, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Dim text As New DataObject(DataFormats.Text, "Please order 0150-1872 today" & vbCrLf & "and 0150-1194 again")
            Raise(f, "TextBox_ArticleNumber_DragDrop", box, New DragEventArgs(text, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            Dim list As String = Path.Combine(NewFolder(), "order.txt")
            ' A product code inside the dropped file is resolved, so RR01-68-100 adds 0150-2250.
            File.WriteAllText(list, "0150-2200" & vbCrLf & "RR01-68-100" & vbCrLf)
            Dim files As New DataObject(DataFormats.FileDrop, {list})
            Raise(f, "TextBox_ArticleNumber_DragDrop", box, New DragEventArgs(files, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
            ' The box keeps drop order, while the grid lists the same numbers in ascending order.
            Assert.Equal({"0150-1194", "0150-2010", "0150-1872", "0150-2200", "0150-2250"}, box.Text.Split({";" & vbCrLf}, StringSplitOptions.RemoveEmptyEntries))
            Assert.Equal({"0150-1194", "0150-1872", "0150-2010", "0150-2200", "0150-2250"}, Grid(f))
        End Using
    End Sub

    <Fact>
    Public Sub LeavingTheBoxKeepsOnlyArticleNumbers()
        Using f As MainForm = Start()
            ' Unlike typing, leaving the box drops the product code line instead of resolving it,
            ' and strips words around the number.
            f.TextBox_ArticleNumber.Text = "motor 0150-1241 please" & vbCrLf & "PR01-84x80-C/48x240F-C-100"
            Raise(f, "TextBox_ArticleNumber_Leave", f.TextBox_ArticleNumber, EventArgs.Empty)
            Assert.Equal("0150-1241;" & vbCrLf, f.TextBox_ArticleNumber.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ClearingAsksAndOnYesShowsEveryArticleAgain()
        Using f As MainForm = Start()
            Type(f, "0150-1194")
            ' Each of the three clear commands asks first; two No answers keep the selection, and
            ' Yes on the toolbar button empties the box.
            Dim shown As List(Of String) = Answer(Reply(DialogResult.No), Reply(DialogResult.No), Reply(DialogResult.Yes))
            f.Button1.PerformClick()
            f.ClearSelectionToolStripMenuItem.PerformClick()
            Assert.Equal("0150-1194;" & vbCrLf, f.TextBox_ArticleNumber.Text)
            Assert.Equal({"0150-1194"}, Grid(f))
            f.ToolStripButton_ClearSelection.PerformClick()
            Assert.Equal("", f.TextBox_ArticleNumber.Text)
            ' With the filter gone all 15 catalogue rows are shown again.
            Assert.Equal(15, f.DataGridView1.Rows.Count)
            Assert.Equal(3, shown.Count)
            Assert.All(shown, Sub(s) Assert.StartsWith("Clear selection: Clear the article selection?", s))
        End Using
    End Sub

    <Fact>
    Public Sub DoubleClickOnAPictureOpensIt()
        Using f As MainForm = Start()
            Dim dir As String = NewFolder()
            Dim opener As String = Path.Combine(dir, "open.sh")
            ' The picture file name points at a script that creates a marker file, so the test can
            ' see that the double-click started it.
            File.WriteAllText(opener, "#!/bin/sh" & vbLf & "touch '" & Path.Combine(dir, "opened") & "'" & vbLf)
            Process.Start("chmod", "+x " & opener).WaitForExit()
            f.DataBase.Tables("Table_Article").Rows(0)("PictureFileName") = opener
            Raise(f, "DataGridView1_CellContentDoubleClick", f.DataGridView1, New DataGridViewCellEventArgs(2, 0))
            Dim waited As Integer = 0
            ' The started process runs on its own, so the marker is polled for up to 100 times 50
            ' ms, or five seconds.
            While Not File.Exists(Path.Combine(dir, "opened")) And waited < 100
                Threading.Thread.Sleep(50)
                waited += 1
            End While
            Assert.True(File.Exists(Path.Combine(dir, "opened")))
        End Using
    End Sub

End Class
