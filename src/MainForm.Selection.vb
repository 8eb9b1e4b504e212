Imports System.IO
Imports System.Threading
Imports System.Diagnostics
Imports System.Text
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Button that triggers the creation process of the selected content. In case a selection of articles has been made, this button IS USED instead of CreateAll
    ''' The XML files will be generated in with respect to the settings (default is at ..\User\EPLAN\Data\Library_0150 and more details consider \Readme.txt)
    ''' </summary>
    ''' <param name="sender">The source of the event</param>
    ''' <param name="e">The <see cref="EventArgs"/> instance containing the event data.</param>
    Private Sub Button_CreateArticleData_Click(sender As Object, e As EventArgs) Handles Button_CreateArticleData.Click
        ' Only the article folder is checked here. This path does not write macros.
        If My.Computer.FileSystem.DirectoryExists(Label_PathArticles.Text) Then
            ToolStripStatusLabel1.Text = LocRM.getstring("StatusStrip_CreateArticle")
            ToolStripStatusLabel1.Visible = True
            CreateArticleDataXML(TextBox_ArticleNumber.Text, False, False)
            ToolStripStatusLabel1.Visible = False
            MsgBox(LocRM.getstring("MsgBox_Text_CreationDone"), MsgBoxStyle.Information, LocRM.getstring("MsgBox_Title_CreationDone"))
        Else
            MsgBox(LocRM.getstring("MsgBox_Error_Text_MissingPath"), MsgBoxStyle.Exclamation, LocRM.getstring("MsgBox_Error_Title"))
        End If
    End Sub

    ''' <summary>
    ''' Button is executing all bunch tasks. 
    ''' Firtsy, and if desired, if a list of desired article was created, only these articels are treated. If no list is provided (ie TextBox is empty) the platform would asj about the creation of the complete library
    ''' Second, a macro (also called image) will be craeted for each article number and saved in the respective storages. Default settings (at ..\User\EPLAN\Data\Macros) are defined if not changed >> please consider Readme.txt and the settings form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Both folders must exist because this path writes article data and macros.
        If My.Computer.FileSystem.DirectoryExists(Label_PathArticles.Text) And My.Computer.FileSystem.DirectoryExists(Label_PathMacro.Text) Then
            ToolStripStatusLabel1.Text = LocRM.getstring("StatusStrip_CreateAll")
            ToolStripStatusLabel1.Visible = True

            ' The bar is reset before each run so a previous run's value is not shown.
            ToolStripProgressBar1.Value = 0
            ToolStripProgressBar1.Visible = True
            ' An empty selection means the whole library. The user must confirm that, and
            ' declining jumps to out and skips the completion message.
            If TextBox_ArticleNumber.Text = "" Then
                If MsgBox(LocRM.getString("MsgBox_CreateAll_Text"), MsgBoxStyle.YesNo, LocRM.getString("MsBox_CreateAll_Title")) = MsgBoxResult.Yes Then
                    CreateArticleDataXML(TextBox_ArticleNumber.Text, True, True)
                Else
                    GoTo out
                End If
            Else
                CreateArticleDataXML(TextBox_ArticleNumber.Text, False, True)
            End If

            MsgBox(LocRM.getstring("MsgBox_Text_CreationDone"), MsgBoxStyle.Information, LocRM.getstring("MsgBox_Title_CreationDone"))
' Both the declined and the completed path end here to hide the status label and progress bar.
out:
            ToolStripStatusLabel1.Visible = False
            ToolStripProgressBar1.Visible = False
        Else
            MsgBox(LocRM.getstring("MsgBox_Error_Text_MissingPath"), MsgBoxStyle.Exclamation, LocRM.getstring("MsgBox_Error_Title"))
        End If
    End Sub


    ''' <summary>
    ''' Button_FolderMacroStorage_Click
    ''' Opens the dialog so the destination for macro storage can be picked up
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Button_FolderMacroStorage_Click(sender As Object, e As EventArgs) Handles Button_FolderMacroStorage.Click
        ' The shared dialog's description is set on each open so it names the target being chosen.
        FolderBrowserDialog1.Description = LocRM.getstring("FolderBrowserDialogDescription_Macros")
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        ' Cancelling leaves the previous path unchanged.
        If result = DialogResult.OK Then
            Label_PathMacro.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Button_FolderArticlesStorage_Click
    ''' Opens the dialog so the destination for XML storage can be picked up
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Button_FolderArticlesStorage_Click(sender As Object, e As EventArgs) Handles Button_FolderArticlesStorage.Click
        FolderBrowserDialog1.Description = LocRM.getstring("FolderBrowserDialogDescription_Articles")
        Dim result As DialogResult = FolderBrowserDialog1.ShowDialog()
        If result = DialogResult.OK Then
            Label_PathArticles.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' The label, the path label and the menu item all reuse the button handler so the folder
    ''' dialog is set up in one place.
    ''' </summary>
    Private Sub Label_TargetPathMacros_Click(sender As Object, e As EventArgs) Handles Label_TargetPathMacros.Click
        Button_FolderMacroStorage.PerformClick()
    End Sub


    Private Sub Label_PathMacro_Click(sender As Object, e As EventArgs) Handles Label_PathMacro.Click
        Button_FolderMacroStorage.PerformClick()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Button_FolderArticlesStorage.PerformClick()
    End Sub

    Private Sub Label_PathArticles_Click(sender As Object, e As EventArgs) Handles Label_PathArticles.Click
        Button_FolderArticlesStorage.PerformClick()
    End Sub

    Private Sub EditTargetPathForMacroStorageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditTargetPathForMacroStorageToolStripMenuItem.Click
        Button_FolderMacroStorage.PerformClick()
    End Sub


    Private Sub EditTargetPathForArticleDataStorageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditTargetPathForArticleDataStorageToolStripMenuItem.Click
        Button_FolderArticlesStorage.PerformClick()
    End Sub

    ''' <summary>
    ''' Button for Clear the selection
    ''' In case selection was applied, this row would be filtered from the DataGridViiew (according to the settings)
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clearing the text and reapplying the selection sets an empty filter, so the grid shows
        ' every row again.
        If MsgBox(LocRM.getstring("MsgBox_ClearSelection"), MsgBoxStyle.YesNo, LocRM.getstring("MsgBox_ClearSelectionTitle")) = MsgBoxResult.Yes Then
            TextBox_ArticleNumber.Text = ""
            applyArticleSelection()
        End If
    End Sub

    Private Sub CreateAllMacrosAndDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateAllMacrosAndDataToolStripMenuItem.Click
        Button2.PerformClick()
    End Sub

    Private Sub CreateArticleDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateArticleDataToolStripMenuItem.Click, ToolStripButton_CreateArticleData.Click
        Button_CreateArticleData.PerformClick()
    End Sub

    Private Sub CreateMacroDataToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreateMacroDataToolStripMenuItem.Click, ToolStripButton_CreateMacroData.Click
        Button_CreateMacro.PerformClick()
    End Sub

    Private Sub ClearSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearSelectionToolStripMenuItem.Click, ToolStripButton_ClearSelection.Click
        Button1.PerformClick()
    End Sub

    Private Sub ToolStripButton_Help_Click(sender As Object, e As EventArgs) Handles ToolStripButton_Help.Click
        HelpToolStripMenuItem1.PerformClick()
    End Sub

    Private Sub EnglischToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnglischToolStripMenuItem.Click
        ' Language is only assigned before the form closes. Nothing in this form reapplies it to
        ' the open window.
        Language = "en"
        Close()
    End Sub

    Private Sub DeutschToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeutschToolStripMenuItem.Click
        Language = "de"
        Close()
    End Sub

    Private Sub AutoDetectToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoDetectToolStripMenuItem.Click
        Language = "default"
        Close()
    End Sub


    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click

        Dim MyAbout As New AboutBox1
        MyAbout.ShowDialog()

    End Sub

    ''' <summary>
    ''' Handles the data from the DragDrop event and extracts the requited information for the DataGridView
    ''' </summary>
    ''' <param name="DataToHandle">String containing the inpit data with todo information</param>
    ''' <returns>String of content to be used in DataGridView </returns>
    Private Function handleHTML_Text(ByVal DataToHandle As String) As String
        Dim Result As String = ""
        Dim DataLines As String() = Nothing
        ' The string argument acts as a single CR character, so LF stays at the start of the
        ' following pieces. ExtractArticleNumber and removeDoubleEntries strip it later.
        DataLines = DataToHandle.Split(vbNewLine)

        Dim FoundSomethingTocopy As Boolean = False
        For Each Line In DataLines
            Try
                ' The three checks run on the same Line in turn, and each one sees what the check
                ' before it produced. A line can be appended more than once; removeDoubleEntries
                ' collapses the copies afterwards.
                If Line.Contains("0150-") Then
                    Line = ExtractArticleNumber(Line) & ";" & vbNewLine
                    Result = Result & Line
                End If

                If Line.Contains("0250-") Then
                    Line = ExtractArticleNumber(Line) & ";" & vbNewLine
                    Result = Result & Line
                End If

                If Line.Contains("0160-") Then
                    Line = ExtractArticleNumber(Line) & ";" & vbNewLine
                    Result = Result & Line
                End If
            Catch ex As Exception

            End Try

        Next
        Result = Result.Replace(vbTab, "")
        Result = Result.Replace("<br>", "")


        ' Only lines that resolve to exactly one database row survive checkEntries. Everything
        ' else dropped here never reaches the text box.
        Result = checkEntries(Result)
        Result = removeDoubleEntries(Result)

        Return Result
    End Function

    ''' <summary>
    ''' Searches for double entries and remove it for the list
    ''' It has to be used every time when content to the List is added or removed
    ''' </summary>
    ''' <param name="DataToTreat">String to be treated as input data</param>
    ''' <returns>Cleaned list of data without double pasted information</returns>
    Private Function removeDoubleEntries(ByVal DataToTreat As String) As String
        Dim Result As String = ""
        ' String.Split with a String argument takes only its first character here, so lines are
        ' split on CR alone and each piece after the first still starts with LF. The next line
        ' strips it.
        Dim ExtractList() As String = DataToTreat.Split(vbNewLine)
        Dim ArtList As New List(Of String)

        For Each entry In ExtractList
            entry = entry.Replace(vbLf, "")
            If entry <> "" Then ArtList.Add(entry)
        Next

        If ArtList.Count > 0 Then
            ' Compares item i-1 with every later item and removes the first duplicate found. After
            ' a removal the same i is scanned again, so i only advances once item i-1 has no
            ' copies left. Example: A, B, A, A becomes A, B.
            Dim StartingLength As Integer = ArtList.Count
            Dim FlagRemoval As Boolean = False
            Dim i As Integer = 1
            ' Ends when i reaches Count, so a single entry skips the loop. Matching is exact and
            ' case-sensitive, so "0150-1;" and "0150-1" are both kept.
            While i <> ArtList.Count
                For j = i To ArtList.Count - 1
                    If ArtList.Item(i - 1) = ArtList.Item(j) Then
                        ArtList.RemoveAt(j)
                        FlagRemoval = True
                        Exit For
                    End If
                Next
                If Not FlagRemoval Then i = i + 1
                FlagRemoval = False
            End While

            ' Every kept entry ends with a line break. An empty or blank input returns "".
            For Each entry In ArtList
                Result = Result & entry & vbNewLine
            Next
        End If
        Return Result
    End Function

    ''' <summary>
    ''' Executed on pressing a key
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub TextBox_ArticleNumber_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox_ArticleNumber.KeyDown
        'Execute Paste
        If e.KeyData = (Keys.Control Or Keys.V) Then
            ' Tags the text box so a paste can be told apart until focus leaves and Leave clears
            ' the tag.
            TextBox_ArticleNumber.Tag = "Paste"
        End If

        'On Enter
        If e.KeyData = Keys.Enter Then
            ' Enter runs the same normalise, de-duplicate and filter steps a drop does.
            TextBox_ArticleNumber.Text = checkEntries(TextBox_ArticleNumber.Text)
            TextBox_ArticleNumber.Text = removeDoubleEntries(TextBox_ArticleNumber.Text)
            applyArticleSelection()
            ' With text present, the caret is placed before the last character.
            If TextBox_ArticleNumber.Text.Length > 0 Then TextBox_ArticleNumber.Select(TextBox_ArticleNumber.Text.Length - 1, 0)
        End If

    End Sub

    ''' <summary>
    ''' What to do in case something is draged into the textfied
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub TextBox_ArticleNumber_DragEnter(sender As Object, e As DragEventArgs) Handles TextBox_ArticleNumber.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        ElseIf e.Data.GetDataPresent(DataFormats.Html) Then
            e.Effect = DragDropEffects.Copy
        ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        ElseIf e.Data.GetDataPresent("FileGroupDescriptor") Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' What to do, in case something was drop in
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub TextBox_ArticleNumber_DragDrop(sender As Object, e As DragEventArgs) Handles TextBox_ArticleNumber.DragDrop
        ' HTML is checked before plain text, so a drop that carries both formats is parsed from
        ' the HTML.
        If e.Data.GetDataPresent(DataFormats.Html) Then
            TextBox_ArticleNumber.Text = TextBox_ArticleNumber.Text & checkEntries(handleHTML_Text(e.Data.GetData(DataFormats.Html)))

        ElseIf e.Data.GetDataPresent(DataFormats.Text) Then
            TextBox_ArticleNumber.Text = TextBox_ArticleNumber.Text & checkEntries(handleHTML_Text(e.Data.GetData(DataFormats.Text)))

        ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then

            ' Only the first dropped file is read, and only if its path contains "txt". Its lines
            ' are appended after checkEntries resolves them.
            Dim Files As String() = e.Data.GetData(DataFormats.FileDrop)
            If -1 < Files.Count Then
                If Files(0).Contains("txt") Then
                    TextBox_ArticleNumber.Text = TextBox_ArticleNumber.Text & checkEntries(My.Computer.FileSystem.ReadAllText(Files(0)))
                End If
            End If

        Else
            Dim Files As String() = Nothing
            If e.Data.GetDataPresent(DataFormats.FileDrop, False) = True Then

                Files = e.Data.GetData(DataFormats.FileDrop)
                For Each FileCount In Files
                Next

            ElseIf e.Data.GetDataPresent("FileGroupDescriptor") Then
                Dim Stream As System.IO.Stream = CType(e.Data.GetData("FileGroupDescriptor"), System.IO.Stream)
                Dim fileGroupDescriptor(511) As Byte
                Stream.Read(fileGroupDescriptor, 0, 512)
                Dim fileName As New StringBuilder("")
                Dim i As Integer = 76
                While fileGroupDescriptor(i) <> 0
                    fileName.Append(Convert.ToChar(fileGroupDescriptor(i)))
                    i += 1
                End While
            End If
        End If

        'cleanup
        TextBox_ArticleNumber.Text = removeDoubleEntries(TextBox_ArticleNumber.Text)

        TextBox_ArticleNumber.Select(TextBox_ArticleNumber.Text.Length, 0)
        applyArticleSelection()
    End Sub

    ''' <summary>
    ''' Treating of the article number and conversion to a common format
    ''' </summary>
    ''' <param name="TextToTreat">String to be treated that shall become an article number, if possible</param>
    ''' <returns>Article number in, if possible, following form 0150-#####</returns>
    Private Function ExtractArticleNumber(ByVal TextToTreat As String) As String
        Dim Result As String = TextToTreat
        Dim StartNr As Integer = 0
        Dim EndNr As Integer = TextToTreat.Length
        Dim Minus As Integer = TextToTreat.IndexOf("-")
        Dim StartLiteral As String = ""
        Dim StartNumber As String = ""

        TextToTreat = TextToTreat.Replace(vbTab, "")
        TextToTreat = TextToTreat.Replace(vbNewLine, "")
        TextToTreat = TextToTreat.Replace(vbLf, "")

        Try
            ' The first of the prefixes "0150-", "0160-" and "0250-" that the text holds is parsed.
            Dim Prefix As String = If(TextToTreat.Contains("0150-"), "0150-", If(TextToTreat.Contains("0160-"), "0160-", "0250-"))
            If TextToTreat.Contains(Prefix) Then
                If TextToTreat.IndexOf(Prefix) <> 0 Then
                    TextToTreat = TextToTreat.Substring(TextToTreat.IndexOf(Prefix), TextToTreat.Length - TextToTreat.IndexOf(Prefix))
                End If

                StartLiteral = Prefix.Remove(4)
                EndNr = TextToTreat.Length
                ' The scan starts at index 6 and skips index 5, so the first digit after "0150-"
                ' is never tested. Example: "0150-3527 x" stops at the space (index 9), giving
                ' StartNumber "3527" and the result "0150-3527".
                For i As Integer = 6 To TextToTreat.Length - 1
                    If Not IsNumeric(TextToTreat.Substring(i, 1)) Then
                        EndNr = i
                        Exit For
                    End If
                Next

                StartNumber = TextToTreat.Substring(5, EndNr - 5)
            End If

            Result = StartLiteral & "-" & StartNumber

        Catch ex As Exception

        End Try
        Return Result
    End Function

    ''' <summary>
    ''' Checks the entries of the text box
    ''' If item is identified as product code, according article number is searched from DataBase and one line per item is formed
    ''' If a lsit is empty, an empty list (if) is forwarded and no list is returned
    ''' </summary>
    ''' <param name="Input">String to be tread</param>
    ''' <returns>Treated list of articles</returns>
    Private Function checkEntries(ByVal Input As String) As String
        Dim Result As String = ""
        ' CR/LF and bare CR are both reduced to LF so one Split handles either line ending. Single
        ' and double quotes are removed because Line is pasted between quotes into the Select
        ' expression below.
        Input = Input.Replace(vbNewLine, vbLf)
        Input = Input.Replace("'", "")
        Input = Input.Replace(ControlChars.Quote, "")
        Input = Input.Replace(vbTab, "")
        Input = Input.Replace(vbCr, "")
        Dim DataLines As String() = Input.Split(vbLf)

        For Each Line In DataLines
            If Line.IndexOf("0150-") <> 0 And Line.Contains("0150-") Then
                Line = Line.Substring(Line.IndexOf("0150-"), Line.Length - Line.IndexOf("0150-"))
            End If

            If Line.Contains("0150-") Then
                Line = ExtractArticleNumber(Line)
            End If

            If Line.Contains("0160-") Then
                Line = ExtractArticleNumber(Line)
            End If

            If Line.Contains("0250-") Then
                Line = ExtractArticleNumber(Line)
            End If

            ' LIKE with no wildcard in Line matches the whole value. Either column may match, so
            ' an article number and a product code are both accepted.
            Dim sel As String = "ArticleNumber like '" & Line & "' or ProductCode like '" & Line & "'"
            Try
                Dim MatchingRows As DataRow() = DataBase.Tables("Table_Article").Select(sel)
                ' Zero or several matching rows drop the line. Errors in the filter expression are
                ' swallowed, which drops the line as well.
                If MatchingRows.Count = 1 Then ' ArticleNumber found
                    ' Each accepted entry is written as the second column's value followed by ";"
                    ' and a line break. applyArticleSelection splits on that ";".
                    Result = Result & MatchingRows(0).Item(1).ToString & ";" & vbNewLine 'ArticleNumber
                End If
            Catch ex As Exception

            End Try
        Next

        Return Result
    End Function

    ''' <summary>
    ''' Check the entry in the textbox and filter it according the chosen articles
    ''' Any line that contains the article number OR the product code gets filtered triggers the
    ''' according activation in the DataGridView
    ''' </summary>
    Private Sub applyArticleSelection()
        Dim StringToFilter As String = TextBox_ArticleNumber.Text

        If StringToFilter.Length > 0 Then

            'First cleanup
            StringToFilter = StringToFilter.Replace(vbNewLine, "")
            StringToFilter = StringToFilter.Replace(" ", "")
            ' The text ends with ";", so the last element is empty. It is not numeric and becomes
            ' a ProductCode = '' term.
            Dim StringList() As String = StringToFilter.Split(";")
            Dim QueryString As String = ""

            For Each QueryParameter In StringList
                ' An entry counts as an article number if it is numeric once "-" is removed.
                ' Anything else is matched against ProductCode.
                If IsNumeric(QueryParameter.Replace("-", "")) Then
                    'If the filter is apllied according to the article number
                    'there are to possibilitys: SCFixture or PSXixture plus motor
                    Select Case QueryParameter
                        Case "0150-3527" ' SCFixture 50MH
                            QueryString = QueryString & "ArticleNumber = '0150-3525' OR ArticleNumber = '0150-3447' OR "
                        Case "0150-3528" ' SCFixture 50PH
                            QueryString = QueryString & "ArticleNumber = '0150-3525' OR ArticleNumber = '0150-3447' OR ArticleNumber = '0150-3451' OR "

                        Case "0150-3452" ' SCFixture 70MH
                            QueryString = QueryString & "ArticleNumber = '0150-3449' OR ArticleNumber = '0150-3447' OR "
                        Case "0150-3453" ' SC Fixture 70PH
                            QueryString = QueryString & "ArticleNumber = '0150-3449' OR ArticleNumber = '0150-3447' OR ArticleNumber = '0150-3451' OR "

                        Case "0150-3676" ' SC Fixture 90MH
                            QueryString = QueryString & "ArticleNumber = '0150-3607' OR ArticleNumber = '0150-3447' OR "
                        Case "0150-3677" ' SC Fixture 90PH
                            QueryString = QueryString & "ArticleNumber = '0150-3607' OR ArticleNumber = '0150-3447' OR ArticleNumber = '0150-3451' OR "
                        Case Else
                            QueryString = QueryString & "ArticleNumber = '" & QueryParameter & "' OR "

                    End Select

                Else
                    'This is a hard filter, data is filtered according to the product code
                    QueryString = QueryString & "ProductCode = '" & QueryParameter.Replace("'", "''") & "' OR "
                End If

            Next

            ' Removes the trailing " OR " (4 characters) left by the last term. Example:
            ' "ArticleNumber = '0150-1' OR " becomes "ArticleNumber = '0150-1'".
            If QueryString.Count > 8 Then QueryString = QueryString.Substring(0, QueryString.Length - 4)

            BindingSource1.Filter = QueryString
        Else
            'No filter needed
            BindingSource1.Filter = ""
        End If
    End Sub

    Private Sub TextBox_ArticleNumber_TextChanged(sender As Object, e As EventArgs) Handles TextBox_ArticleNumber.TextChanged

    End Sub

    ''' <summary>
    ''' Opens the according browser and browse to file
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub DataGridView1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentDoubleClick
        ' Column 2 holds a value handed to Process.Start, which opens it with the shell's default
        ' handler.
        If e.ColumnIndex = 2 Then
            Process.Start(DataGridView1.Rows.Item(e.RowIndex).Cells.Item(e.ColumnIndex).Value.ToString)
        End If
    End Sub

    Private Sub TextBox_ArticleNumber_Leave(sender As Object, e As EventArgs) Handles TextBox_ArticleNumber.Leave
        ' Only lines containing one of the three article prefixes are kept here. A product code
        ' typed without pressing Enter is discarded when focus leaves the box.
        TextBox_ArticleNumber.Text = handleHTML_Text(TextBox_ArticleNumber.Text)
        ' Clears the marker set by Ctrl+V in KeyDown.
        TextBox_ArticleNumber.Tag = ""
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
