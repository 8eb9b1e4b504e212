Imports System.IO.Compression

''' <summary>The maintainer's catalogue import behind Ctrl+F12 (job 12).</summary>
Public Class ImportTests

    ''' <summary>
    ''' The dialog handler is queued first because ShowDialog blocks inside KeyDown; Control Or F12
    ''' equals the Control + F12 that MainForm compares, as the two flags share no bits.
    ''' </summary>
    Private Shared Sub PressCtrlF12(f As MainForm, password As String, result As DialogResult)
        Answer(Sub(d)
                   Dim dialog As PasswordDialog = CType(d, PasswordDialog)
                   dialog.Password.Text = password
                   If result = DialogResult.OK Then dialog.OK_Button.PerformClick() Else dialog.Cancel_Button.PerformClick()
               End Sub)
        Raise(f, "MainForm_KeyDown", f, New KeyEventArgs(Keys.Control Or Keys.F12))
    End Sub

    <Fact>
    Public Sub ThePasswordShowsImportWhichRebuildsTheCatalogueFromTheCsv()
        ' Import reads its CSV from a fixed folder under Documents and writes MacroData.md to the
        ' Desktop; folders that do not exist yet are recorded so the Finally block removes only
        ' those.
        Dim documents As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Visual Studio 2022")
        Dim desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        Dim made As String() = {documents, desktop}.Where(Function(d) Not Directory.Exists(d)).ToArray()
        Try
            Using f As MainForm = Start()
                Dim source As String = Path.Combine(documents, "EPLAN_DATAImport", "EPLAN_DATAImport", "Source_Macros")
                Directory.CreateDirectory(source)
                Directory.CreateDirectory(desktop)
                ' {0} is the product code, and the mass is given with a decimal comma to check
                ' that it is carried over as text.
                Dim fields As String = ";http://shop.vendor.example/E/img/x.jpg;{0};72V;DC;1;2,5;;;Motor;Motor;ZenleTo\Test\;;;1;;1;2;3;0;0;0;0;0;M;;;;;;Motors"
                File.WriteAllText(Path.Combine(source, "Data.csv"), "ArticleNumber;header" & vbCrLf &
                                  "0150-9001" & String.Format(fields, "PR01-10x10-C/10x10F-C-10") & vbCrLf &
                                  "0150-9002" & String.Format(fields, "PR01-20x20-C/20x20F-C-20") & vbCrLf)

                ' Code page 28591 maps each byte to one character, so a UTF-16 literal would show
                ' up as its characters separated by NULs; its absence shows the password is not
                ' stored as a string.
                Dim program As String = Text.Encoding.GetEncoding(28591).GetString(File.ReadAllBytes(GetType(MainForm).Assembly.Location))
                Assert.DoesNotContain(String.Join(vbNullChar, "zenleto123".ToCharArray()), program)
                PressCtrlF12(f, "zenleto123", DialogResult.OK)
                Assert.True(f.ImportDataToolStripMenuItem.Available)
                ' Cancel leaves the menu visible even with a wrong password, while OK with a wrong
                ' one hides it, so the right password is entered again before importing.
                PressCtrlF12(f, "wrong", DialogResult.Cancel)
                Assert.True(f.ImportDataToolStripMenuItem.Available)
                PressCtrlF12(f, "wrong", DialogResult.OK)
                Assert.False(f.ImportDataToolStripMenuItem.Available)
                PressCtrlF12(f, "zenleto123", DialogResult.OK)

                f.ImportDataToolStripMenuItem.PerformClick()
                ' The grid then holds only the two CSV rows, so import replaces the catalogue
                ' rather than adding to it.
                Assert.Equal({"0150-9001", "0150-9002"}, Grid(f))
                Dim written As New DataSet()
                ' The output is raw deflate, the same format MainForm_Load reads from its
                ' resource.
                Using stream As New DeflateStream(File.OpenRead(Path.Combine(desktop, "MacroData.md")), CompressionMode.Decompress)
                    written.ReadXml(stream)
                End Using
                Assert.Equal({"PR01-10x10-C/10x10F-C-10", "PR01-20x20-C/20x20F-C-20"}, written.Tables("Table_Article").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ProductCode"))))
                Assert.Equal("2,5", written.Tables("Table_Article").Rows(0)("Mass"))
            End Using
        Finally
            ' Runs even when an assert fails, so the Desktop file and any folders the test created
            ' do not outlive it.
            File.Delete(Path.Combine(desktop, "MacroData.md"))
            For Each dir As String In made
                Directory.Delete(dir, True)
            Next
        End Try
    End Sub

End Class
