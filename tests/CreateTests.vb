Imports System.Xml.Linq

''' <summary>Target folders, macros and article data (jobs 6, 7, 8 and 9).</summary>
Public Class CreateTests

    ''' <summary>
    ''' Paths come back relative to the target folder and sorted, so assertions compare the folder
    ''' layout regardless of the temporary root; the extra 1 strips the separator after the root.
    ''' </summary>
    Private Shared Function Macros(dir As String) As String()
        Return Directory.GetFiles(dir, "*.ema", SearchOption.AllDirectories).Select(Function(m) m.Substring(dir.Length + 1)).OrderBy(Function(m) m).ToArray()
    End Function

    ''' <summary>
    ''' Throws when the articles file is absent, so call it only where the file must have been
    ''' written.
    ''' </summary>
    Private Shared Function Parts(dir As String) As List(Of XElement)
        Return XDocument.Load(Path.Combine(dir, "Zenleto_Articles.xml")).Root.Elements("part").ToList()
    End Function

    <Fact>
    Public Sub FolderDialogOkSetsThePathAndCancelKeepsIt()
        Using f As MainForm = Start()
            Dim macroDir As String = NewFolder(), articleDir As String = NewFolder()
            Dim before As String = f.Label_PathArticles.Text
            ' Replies are used in order: OK for the macro button, Cancel for the menu item, so the
            ' article path must stay unchanged, then OK for the article button.
            Answer(Reply(DialogResult.OK), Reply(DialogResult.Cancel), Reply(DialogResult.OK))
            ' SelectedPath is set before each click because that is the value the dialog returns
            ' on OK.
            f.FolderBrowserDialog1.SelectedPath = macroDir
            f.Button_FolderMacroStorage.PerformClick()
            f.FolderBrowserDialog1.SelectedPath = articleDir
            f.EditTargetPathForArticleDataStorageToolStripMenuItem.PerformClick()
            Assert.Equal(macroDir, f.Label_PathMacro.Text)
            Assert.Equal(before, f.Label_PathArticles.Text)
            f.Button_FolderArticlesStorage.PerformClick()
            Assert.Equal(articleDir, f.Label_PathArticles.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MacrosAreWrittenFromTheTemplateOfTheirFamily()
        Using f As MainForm = Start()
            Dim dir As String = NewFolder()
            f.Label_PathMacro.Text = dir
            ' The six articles cover two stators with and without connectors, one stator with
            ' sensor options, a cable, a power part and a sensor, so every template family is
            ' written once.
            Type(f, "0150-1194", "0150-1241", "0150-1305", "0150-1872", "0150-2010", "0150-3447")
            Dim shown As List(Of String) = Answer(Reply(DialogResult.OK))
            f.CreateMacroDataToolStripMenuItem.PerformClick()
            Assert.Equal("Done: The files have been created.", Assert.Single(shown))
            Dim stators As String = Path.Combine(dir, "ZenleTo", "Stators")
            ' File names are the type code with '-' and '/' turned into '_', e.g.
            ' PR01-84x80-C/48x240F-C-100 becomes PR01_84x80_C_48x240F_C_100.ema, sorted into a
            ' subfolder per family.
            Assert.Equal({Path.Combine("ZenleTo", "Cables", "K15_W_05.ema"), Path.Combine("ZenleTo", "Power", "T01_72_420_1Ph.ema"), Path.Combine("ZenleTo", "Sensors", "FM01_Sensor_SC.ema"), Path.Combine("ZenleTo", "Stators", "PR01_84x80_48x240F_C_100.ema"),
                          Path.Combine("ZenleTo", "Stators", "PR01_84x80_C_48x240F_C_100.ema"), Path.Combine("ZenleTo", "Stators", "PR02_52x60_R_37x120F_HP_C_100_1_0_1_0.ema")}, Macros(dir))

            ' The -C variant keeps the connector section of the template, while the variant
            ' without it gets a bare device element and no connector text at all.
            Dim withConnectors As String = File.ReadAllText(Path.Combine(stators, "PR01_84x80_C_48x240F_C_100.ema"))
            Assert.Contains("<macro name=""PR01"" partnr=""ZenleTo.0150-1194"" typenr=""PR01-84x80-C/48x240F-C-100"">", withConnectors)
            Assert.Contains("<connector name=""X2""", withConnectors)
            Dim without As String = File.ReadAllText(Path.Combine(stators, "PR01_84x80_48x240F_C_100.ema"))
            Assert.Contains("partnr=""ZenleTo.0150-1241"" typenr=""PR01-84x80/48x240F-C-100""", without)
            Assert.Contains("<device name=""PR01""/>", without)
            Assert.DoesNotContain("connector", without)

            ' Only the Torque and Pusher options survive for this code; Force and Encoder are
            ' removed, and no '#' placeholder may be left behind.
            Dim sensors As String = File.ReadAllText(Path.Combine(stators, "PR02_52x60_R_37x120F_HP_C_100_1_0_1_0.ema"))
            Assert.Contains("<macro name=""PR02"" partnr=""ZenleTo.0150-1305""", sensors)
            Assert.Contains("""Torque""", sensors)
            Assert.Contains("""Pusher""", sensors)
            Assert.DoesNotContain("""Force""", sensors)
            Assert.DoesNotContain("""Encoder""", sensors)
            Assert.DoesNotContain("#", sensors)

            ' The cable keeps its template macro name KXX_W_xx while the part and type numbers are
            ' filled in.
            Assert.Contains("<macro name=""KXX_W_xx"" partnr=""ZenleTo.0150-1872"" typenr=""K15-W-05"">", File.ReadAllText(Path.Combine(dir, "ZenleTo", "Cables", "K15_W_05.ema")))
            Assert.Contains("<macro name=""T01_72_420_1Ph""", File.ReadAllText(Path.Combine(dir, "ZenleTo", "Power", "T01_72_420_1Ph.ema")))
            Assert.Contains("<macro name=""FM01_Sensor""", File.ReadAllText(Path.Combine(dir, "ZenleTo", "Sensors", "FM01_Sensor_SC.ema")))
        End Using
    End Sub

    <Fact>
    Public Sub MacrosNeedAnExistingFolder()
        Using f As MainForm = Start()
            ' The last folder level does not exist; the check must report it and must not create
            ' it.
            Dim dir As String = Path.Combine(NewFolder(), "missing")
            f.Label_PathMacro.Text = dir
            Type(f, "0150-1194")
            Dim shown As List(Of String) = Answer(Reply(DialogResult.OK))
            f.Button_CreateMacro.PerformClick()
            Assert.StartsWith("Error: The target folder does not exist.", Assert.Single(shown))
            Assert.False(Directory.Exists(dir))
        End Using
    End Sub

    <Fact>
    Public Sub ArticleDataHoldsOnePartPerArticleInTheGroupOfItsCode()
        Using f As MainForm = Start()
            Dim dir As String = NewFolder()
            f.Label_PathArticles.Text = dir
            Type(f, "0150-1872", "0150-1989", "0150-2010")
            Answer(Reply(DialogResult.OK))
            f.ToolStripButton_CreateArticleData.PerformClick()
            Dim written As List(Of XElement) = Parts(dir)
            ' Each part number is the brand prefix, a dot and the article number.
            Assert.Equal({"ZenleTo.0150-1872", "ZenleTo.0150-1989", "ZenleTo.0150-2010"}, written.Select(Function(p) CStr(p.@P_ARTICLE_PARTNR)).OrderBy(Function(n) n))
            ' Product groups differ per family, so each part's group is looked up by its ERP
            ' number.
            Dim group As Func(Of String, String) = Function(number) written.Single(Function(p) p.@P_ARTICLE_ERPNR = number).@P_ARTICLE_PRODUCTGROUP
            Assert.Equal("29", group("0150-1872"))
            Assert.Equal("24", group("0150-1989"))
            Assert.Equal("20", group("0150-2010"))
            ' Only the cable gets type, wire count and cross-section; its symbol macro path is the
            ' macro root placeholder plus the relative path the macro file is written to.
            Dim cable As XElement = written.Single(Function(p) p.@P_ARTICLE_ERPNR = "0150-1872").Element("variant")
            Assert.Equal("PUR 4G1.5", cable.@P_ARTICLE_CABLETYPE)
            Assert.Equal("4", cable.@P_ARTICLE_CABLEWIRECOUNT)
            Assert.Equal("1.5", cable.@P_ARTICLE_CABLEWIRECROSSSECTION)
            Assert.Equal("$(MD_MACROS)\ZenleTo\Cables\K15_W_05.ema", written.Single(Function(p) p.@P_ARTICLE_ERPNR = "0150-1872").@P_ARTICLE_GROUPSYMBOLMACRO)
            ' Assert.Null on an attribute means the other variants lack the cable type attribute
            ' entirely, not that it is empty.
            Assert.All(written.Where(Function(p) p.@P_ARTICLE_ERPNR <> "0150-1872"), Sub(p) Assert.Null(p.Element("variant").@P_ARTICLE_CABLETYPE))
        End Using
    End Sub

    <Fact>
    Public Sub ArticleDataForNoKnownArticleIsAnEmptyPartsList()
        Using f As MainForm = Start()
            Dim dir As String = NewFolder()
            f.Label_PathArticles.Text = dir
            ' The number is written straight into the box instead of being typed, so it never goes
            ' through lookup; the file is still written, with no parts.
            f.TextBox_ArticleNumber.Text = "0150-9999"
            Answer(Reply(DialogResult.OK))
            f.Button_CreateArticleData.PerformClick()
            Assert.Empty(Parts(dir))
        End Using
    End Sub

    <Fact>
    Public Sub ArticleDataNeedsAnExistingFolder()
        Using f As MainForm = Start()
            f.Label_PathArticles.Text = Path.Combine(NewFolder(), "missing")
            ' No articles are selected, yet the folder check comes first and its error is the only
            ' message shown.
            Dim shown As List(Of String) = Answer(Reply(DialogResult.OK))
            f.Button_CreateArticleData.PerformClick()
            Assert.StartsWith("Error: The target folder does not exist.", Assert.Single(shown))
        End Using
    End Sub

    <Fact>
    Public Sub CreateAllWritesTheSelection()
        Using f As MainForm = Start()
            Dim macroDir As String = NewFolder(), articleDir As String = NewFolder()
            f.Label_PathMacro.Text = macroDir
            f.Label_PathArticles.Text = articleDir
            ' One power article and one sensor article produce both their macros and their two
            ' parts in one run.
            Type(f, "0150-2300", "0150-2400")
            Answer(Reply(DialogResult.OK))
            f.CreateAllMacrosAndDataToolStripMenuItem.PerformClick()
            Assert.Equal({"0150-2300", "0150-2400"}, Parts(articleDir).Select(Function(p) p.@P_ARTICLE_ERPNR).OrderBy(Function(n) n))
            Assert.Equal({Path.Combine("ZenleTo", "Power", "S01_72_1000.ema"), Path.Combine("ZenleTo", "Sensors", "ENC_BiSS_12.ema")}, Macros(macroDir))
        End Using
    End Sub

    <Theory>
    <InlineData(DialogResult.Yes, 15)>
    <InlineData(DialogResult.No, 0)>
    Public Sub CreateAllWithoutSelectionAsksForTheWholeCatalogue(answerGiven As DialogResult, articles As Integer)
        Using f As MainForm = Start()
            Dim macroDir As String = NewFolder(), articleDir As String = NewFolder()
            f.Label_PathMacro.Text = macroDir
            f.Label_PathArticles.Text = articleDir
            ' After Yes the run ends with a done message that needs a second OK reply; after No no
            ' further dialog appears.
            Dim shown As List(Of String) = If(articles > 0, Answer(Reply(answerGiven), Reply(DialogResult.OK)), Answer(Reply(answerGiven)))
            f.Button2.PerformClick()
            Assert.StartsWith("Create all: No article is selected.", shown(0))
            Assert.Equal(articles, Macros(macroDir).Length)
            ' On No nothing is written, not even an empty articles file; on Yes all 15 catalogue
            ' articles get a macro and a part.
            If articles > 0 Then Assert.Equal(articles, Parts(articleDir).Count) Else Assert.False(File.Exists(Path.Combine(articleDir, "Zenleto_Articles.xml")))
        End Using
    End Sub

End Class
