' Keeps a per-user language choice in an INI file and applies it to the thread culture before the
' form's controls are built. On load, the form writes the matching help file to the temp folder,
' reads the compressed embedded data into DataBase and ticks the menu item for the saved language.
' On closing, it writes the language back in the same "value;" format. Ctrl+F12 asks for a
' password and shows the import menu item only when the key derived from it matches the stored
' hash.
Imports System.IO
Imports System.IO.Compression
Imports System.Threading
Imports System.Globalization

Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    Private LocRM As New System.Resources.ResourceManager("EPLAN_DATAImport.EPLAN_DATAImport", _
                  GetType(MainForm).Assembly)

    ' PBKDF2 (HMAC-SHA1, salt "EPLAN_DATAImport", 100000 rounds, 32 bytes) of the maintainer password.
    Private PasswordHash As String = "EF-09-0D-CB-83-34-BA-C8-43-B2-A1-FB-51-CA-4D-D7-6E-28-A0-0C-11-7F-0B-BE-64-15-B7-27-F8-BF-63-0F"
    ''' <summary>
    ''' Overwritten by the constructor and by the language menu handlers. It decides which culture
    ''' is set and which menu item is ticked.
    ''' </summary>
    Private TimeValue As Long = 0
    Private Language As String = "default"
    Private ChangedTime As Long = 0
    Private OldTextLength As Integer = 0

    Public Sub New()

        Dim appConfigFullname As String
        Dim appConfigContent As String
        ' Built from the current working directory, not the executable's folder, so the file
        ' location changes with how the program is started.
        appConfigFullname = My.Computer.FileSystem.CurrentDirectory & "\" & My.Application.Info.AssemblyName & ".INI"

        If My.Computer.FileSystem.FileExists(appConfigFullname) = True Then
            appConfigContent = My.Computer.FileSystem.ReadAllText(appConfigFullname)

            ' The first field is the language; for content "de;" the split gives {"de", ""} and
            ' Language becomes "de". An empty file gives "", which matches none of the checks
            ' below, so the OS culture stays and no menu item is ticked.
            Dim ConfigFile() As String = appConfigContent.Split(";"c)
            'read out the language from the file
            Language = ConfigFile(0)
        Else
            ' On first run, a file with the same format is created so the next start finds it.
            My.Computer.FileSystem.WriteAllText(appConfigFullname, "default;", False)
            Language = "default"
        End If

        ' This must run before InitializeComponent, because localized form resources are looked up
        ' with CurrentUICulture while the controls are built.
        If Language = "de" Then
            Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-DE")
        End If
        If Language = "en" Then
            Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
        End If

        InitializeComponent()

    End Sub

    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        TextBox_ArticleNumber.Tag = ""

        ImportDataToolStripMenuItem.Visible = False
        ToolStripStatusLabel1.Text = ""
        ToolStripStatusLabel1.Visible = False
        ToolStripProgressBar1.Visible = False

        ' For "default", this is the OS culture, so any German system gets the German help. The file
        ' goes to the user's temp folder, which is writable where the program's folder may not be.
        If Thread.CurrentThread.CurrentCulture.TwoLetterISOLanguageName = "de" Then
            'Help_de.chm
            Dim helpFile As FileStream = File.Create(Path.GetTempPath() + "Help_de.chm")
            helpFile.Write(My.Resources.Help_de, 0, My.Resources.Help_de.Length)
            HelpProvider1.HelpNamespace = Path.GetTempPath() + "Help_de.chm"

            helpFile.Close()
        Else
            'Help_en.chm
            Dim helpFile As FileStream = File.Create(Path.GetTempPath() + "Help_en.chm")
            helpFile.Write(My.Resources.Help_en, 0, My.Resources.Help_en.Length)
            HelpProvider1.HelpNamespace = Path.GetTempPath() + "Help_en.chm"

            helpFile.Close()

        End If

        'initialise the data
        Dim ByteStream As MemoryStream = New MemoryStream(My.Resources.MacroData) '(Compressed)
        Dim Decompress As DeflateStream = New DeflateStream(ByteStream, CompressionMode.Decompress, False)

        ' Clearing first keeps rows from a previous load from piling up when ReadXml adds the
        ' embedded data.
        DataBase.Clear()
        DataBase.ReadXml(Decompress)

        Decompress.Close()
        ByteStream.Close()

        If Language = "de" Then
            DeutschToolStripMenuItem.Checked = True
        End If
        If Language = "default" Then
            AutoDetectToolStripMenuItem.Checked = True
        End If
        If Language = "en" Then
            EnglischToolStripMenuItem.Checked = True
        End If

    End Sub

    Private Sub MainForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
    End Sub

    Private Sub MainForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Dim appConfigFullname As String
        Dim appConfigContent As String

        'build the content of the config file 
        appConfigFullname = My.Computer.FileSystem.CurrentDirectory & "\" & My.Application.Info.AssemblyName & ".INI"
        ' Written as "en;", the same format the constructor splits on ";".
        appConfigContent = Language + ";"
        'save the config file
        My.Computer.FileSystem.WriteAllText(appConfigFullname, appConfigContent, False)

    End Sub


    Private Sub MainForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' KeyData includes every modifier, so this matches only Ctrl+F12 with neither Shift nor
        ' Alt held.
        If e.KeyData = (Keys.Control + Keys.F12) Then

            Dim dlg As PasswordDialog = New PasswordDialog()

            dlg.ShowMessage.Text = LocRM.GetString("Message_PasswordDialog")
            dlg.Text = LocRM.GetString("Title_PasswordDialog")
            dlg.Password.Text = ""
            Dim resultOk As DialogResult = dlg.ShowDialog

            If resultOk = DialogResult.OK Then

                ' BitConverter.ToString gives uppercase hex pairs joined by hyphens, the same form
                ' as PasswordHash. A wrong password hides the item again even if it was shown
                ' earlier.
                If BitConverter.ToString(New Security.Cryptography.Rfc2898DeriveBytes(dlg.Password.Text, System.Text.Encoding.UTF8.GetBytes("EPLAN_DATAImport"), 100000).GetBytes(32)) = PasswordHash Then
                    ImportDataToolStripMenuItem.Visible = True
                Else
                    ImportDataToolStripMenuItem.Visible = False
                End If

            End If

        End If

    End Sub

End Class
