''' <summary>
''' Checks the program's start and its 設定 and Help menus. IRREMO.dat is created when absent. The
''' port chosen in IRRemoSet is written to the first line of IRREMO.dat and read back on the next
''' start. Help hands its page to the viewer named in MONO_HELP_VIEWER, and the about box shows the
''' title and version.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartOpensNewDataAndCreatesDatFile()
        ' Deleting IRREMO.dat first shows that the program makes it when it starts.
        File.Delete(App.DatFile)
        Using app As New App()
            Assert.Equal("IRREMO : 新規データ(パルスデータなし)", app.Get(Function() app.Main.Text))
            Assert.True(File.Exists(App.DatFile))
        End Using
    End Sub

    ' Opens 設定, checks the port it shows, chooses another and presses OK or Cancel.
    Private Shared Sub Setting(ByVal app As App, ByVal shown As String, ByVal choice As Integer, Optional ByVal ok As Boolean = True)
        app.Click(app.Main.mnuToolSet)
        Dim dialog = app.Dialog(Of IRREMO_VB.IRRemoSet)()
        ' For a stored index n, the combo shows COM(n + 1).
        Assert.Equal(shown, dialog.Invoke(New Func(Of String)(Function() dialog.ComboBox1.Text)))
        dialog.Invoke(New Action(Sub() dialog.ComboBox1.SelectedIndex = choice))
        ' Button1 is OK, which stores the choice; Button2 is Cancel.
        App.Press(If(ok, dialog.Button1, dialog.Button2))
    End Sub

    <Fact>
    Public Sub SettingIsWrittenToDatFileAndKeptAfterRestart()
        Using app As New App({"2"})
            ' Index 2 shows COM3. Choosing 4 (COM5) is written to IRREMO.dat as "4".
            Setting(app, "COM3", 4)
            Assert.Equal(4, app.Eventually(Function() If(app.Main.ComPort = 4, 4, Nothing)))
            Assert.Equal("4", File.ReadAllLines(App.DatFile)(0))
        End Using
        ' This start keeps IRREMO.dat, so the saved 4 shows as COM5.
        Using app As New App()
            Setting(app, "COM5", 6)
            Setting(app, "COM7", 9, False)
            ' Cancel keeps 6: the second Cancel still shows COM7, and the file still holds 6.
            Setting(app, "COM7", 9, False)
            Assert.Equal("6", File.ReadAllLines(App.DatFile)(0))
        End Using
    End Sub

    <Fact>
    Public Sub HelpOpensThePageInTheViewerAndShowsTheVersion()
        ' The viewer here is touch: it marks the page it was handed, relative to the working folder.
        Environment.SetEnvironmentVariable("MONO_HELP_VIEWER", "/usr/bin/touch")
        Environment.CurrentDirectory = App.Folder
        Dim page As String = Path.Combine(App.Folder, "IRREMO.html")
        Dim before As Date = New Date(2000, 1, 1)
        ' An old date lets the test see touch update the page.
        File.SetLastWriteTime(page, before)
        Using app As New App()
            app.Click(app.Main.mnuHelpIndex)
            App.WaitFor(Function() File.GetLastWriteTime(page) > before)

            app.Click(app.Main.mnuHelpAbout)
            Dim about = app.Dialog(Of IRREMO_VB.About)()
            Assert.Equal("IRREMO", about.Invoke(New Func(Of String)(Function() about.Label1.Text)))
            ' The version comes from the assembly's version.
            Assert.Equal("バージョン 1.0.0.0", about.Invoke(New Func(Of String)(Function() about.Label2.Text)))
            App.Press(about.Button1)
        End Using
    End Sub

End Class
