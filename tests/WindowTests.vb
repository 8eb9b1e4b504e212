Imports System.Reflection

''' <summary>Start, language, help, About and exit (jobs 1, 2, 10, 11 and 14).</summary>
Public Class WindowTests

    ''' <summary>
    ''' GetTempPath ends with a directory separator, so the help file names below are appended with
    ''' &amp; rather than Path.Combine.
    ''' </summary>
    Private Shared ReadOnly HelpFolder As String = Path.GetTempPath()

    <Fact>
    Public Sub StartShowsTheCatalogueAndWritesTheIniAndTheHelpFile()
        Using f As MainForm = Start()
            ' Start was given no INI content, so the program wrote this file itself in the fresh
            ' current folder, choosing auto-detect.
            Assert.Equal("default;", File.ReadAllText("EPLANDATAImport.INI"))
            Assert.Equal(15, f.DataGridView1.Rows.Count)
            ' Grid returns the article numbers sorted, so this check does not depend on row order.
            Assert.Contains("0150-1194", Grid(f))
            Assert.True(f.AutoDetectToolStripMenuItem.Checked)
            Assert.False(f.ImportDataToolStripMenuItem.Available)
            Assert.Equal(My.Resources.Help_en, File.ReadAllBytes(HelpFolder & "Help_en.chm"))
        End Using
    End Sub

    <Theory>
    <InlineData("DeutschToolStripMenuItem", "de;", "EPLAN Datenimport", "Alle erstellen")>
    <InlineData("EnglischToolStripMenuItem", "en;", "EPLAN Data Import", "Create all")>
    <InlineData("AutoDetectToolStripMenuItem", "default;", "EPLAN Data Import", "Create all")>
    Public Sub ALanguageIsKeptAndShownAtTheNextStart(item As String, ini As String, title As String, createAll As String)
        ' Items are looked up by name through reflection so one theory covers all three; the
        ' lookup runs again on the restarted form because the first one is disposed.
        Dim menu As Func(Of MainForm, ToolStripMenuItem) = Function(form) CType(GetType(MainForm).GetProperty(item, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form), ToolStripMenuItem)
        ' Every case begins from German, so the Deutsch row checks that choosing the language
        ' already in use still closes the window and keeps "de;".
        Dim f As MainForm = Start("de;")
        menu(f).PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal(ini, File.ReadAllText("EPLANDATAImport.INI"))
        ' Restart keeps the current folder, so the new form reads the INI just written; under the
        ' invariant culture, auto-detect shows English.
        Using again As MainForm = Restart()
            Assert.Equal(title, again.Text)
            Assert.Equal(createAll, again.Button2.Text)
            Assert.True(menu(again).Checked)
        End Using
    End Sub

    <Theory>
    <InlineData("de;", "Fehler: Der Zielordner existiert nicht.")>
    <InlineData("en;", "Error: The target folder does not exist.")>
    Public Sub MessagesSpeakTheChosenLanguage(ini As String, message As String)
        Using f As MainForm = Start(ini)
            f.Label_PathMacro.Text = Path.Combine(NewFolder(), "missing")
            ' The answer is armed before the click, because the modal message box blocks
            ' PerformClick until the timer replies OK.
            Dim shown As List(Of String) = Answer(Reply(DialogResult.OK))
            f.Button_CreateMacro.PerformClick()
            ' Each entry is the caption, then ": ", then the text, so "Fehler: Der Zielordner…"
            ' means caption "Fehler" followed by the message; Single also proves that only one
            ' dialog opened.
            Assert.StartsWith(message, Assert.Single(shown))
        End Using
    End Sub

    <Fact>
    Public Sub HelpShowsTheHelpFileOfTheUiLanguage()
        Using f As MainForm = Start("de;")
            ' Both the menu item and the toolbar button are clicked; the assertions see only the
            ' state they leave behind.
            f.HelpToolStripMenuItem1.PerformClick()
            f.ToolStripButton_Help.PerformClick()
            Assert.Equal(HelpFolder & "Help_de.chm", f.HelpProvider1.HelpNamespace)
            Assert.Equal(My.Resources.Help_de, File.ReadAllBytes(HelpFolder & "Help_de.chm"))
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheAssemblysInformation()
        Dim program As Assembly = GetType(MainForm).Assembly
        Dim labels As String() = Nothing
        Using f As MainForm = Start()
            ' The labels are copied inside the answer while the modal About box is still open, and
            ' OK then closes it.
            Answer(Sub(d)
                       Dim about As AboutBox1 = CType(d, AboutBox1)
                       labels = {about.Text, about.LabelProductName.Text, about.LabelVersion.Text, about.LabelCopyright.Text, about.LabelCompanyName.Text, about.TextBoxDescription.Text}
                       about.OKButton.PerformClick()
                   End Sub)
            f.AboutToolStripMenuItem.PerformClick()
        End Using
        Assert.Equal({"About " & program.GetCustomAttribute(Of AssemblyTitleAttribute).Title,
                      program.GetCustomAttribute(Of AssemblyProductAttribute).Product,
                      "Version " & program.GetName().Version.ToString(),
                      program.GetCustomAttribute(Of AssemblyCopyrightAttribute).Copyright,
                      program.GetCustomAttribute(Of AssemblyCompanyAttribute).Company,
                      program.GetCustomAttribute(Of AssemblyDescriptionAttribute).Description}, labels)
        ' Fails if any assembly attribute is empty, which the equality check alone would accept.
        Assert.DoesNotContain("", labels)
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindowAndKeepsTheLanguage()
        Dim f As MainForm = Start("de;")
        f.ExitToolStripMenuItem.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal("de;", File.ReadAllText("EPLANDATAImport.INI"))
    End Sub

End Class
