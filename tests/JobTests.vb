' One test a job of ../shared/JOBS.md, each through main_form as the program builds it.
Public Class JobTests
    ''' <summary>
    ''' The English marker block: the marker, a lone semicolon, then the marker again. Load reads
    ''' user aliases only after this block, which is why the Load test's "A, *ARC" line placed
    ''' before it never shows up.
    ''' </summary>
    Private Shared ReadOnly Markers() As String = {";  -- User Defined Command Aliases --", ";", ";  -- User Defined Command Aliases --"}

    <Fact>
    Sub Start_ShowsTheWindowWithTheSampleLoadedAndTheHelp()
        Dim support As String = NewSupportFolder()
        ' The sample is an embedded resource. It is trimmed of trailing LF characters and split on
        ' LF, and WritePgp joins the pieces again with CRLF in code page 1250.
        Using sample As New StreamReader(GetType(JobTests).Assembly.GetManifestResourceStream("acad.pgp"))
            WritePgp(support, "acad.pgp", sample.ReadToEnd().TrimEnd(ChrW(10)).Split(ChrW(10)))
        End Using
        ' The values are captured inside the timer callback because the entry point runs the
        ' program's own message loop and returns only after the form closes.
        Dim tabs() As String = Nothing, aliases() As String = Nothing, help As String = Nothing, addOns As Integer, picture As Boolean
        Using timer As New Timer With {.Interval = 50}
            ' Ticks go on firing inside the program's loop. The handler waits for a visible
            ' main_form and stops the timer so it reads only once. It then copies what the asserts
            ' need and closes the form, which lets Invoke return.
            AddHandler timer.Tick,
                Sub()
                    Dim form As main_form = Application.OpenForms.OfType(Of main_form)().FirstOrDefault()
                    If form Is Nothing OrElse Not form.Visible Then Return
                    timer.Stop()
                    tabs = Find(Of TabControl)(form, "TabControl1").TabPages.Cast(Of TabPage)().Select(Function(t) t.Text).ToArray()
                    aliases = Pairs(form)
                    addOns = Column(Find(Of DataGridView)(form, "DataGridView2"), 1).Length
                    help = Find(Of Label)(form, "Label5").Text
                    picture = Find(Of PictureBox)(form, "PictureBox2").Image IsNot Nothing
                    form.Close()
                End Sub
            timer.Start()
            ' This starts through the assembly's entry point with an empty argument array rather
            ' than through Open, so start-up runs as it does when the program is launched.
            GetType(main_form).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
        End Using
        Assert.Equal(3, tabs.Length)
        Assert.Equal({"CO=COPY", "E=ERASE", "L=LINE", "M=MOVE"}, aliases)
        ' The add-on grid's row count does not depend on the file: the Load test expects the same
        ' 97 rows from a file with only two add-on lines.
        Assert.Equal(97, addOns)
        Assert.Contains("Zapisz", help)
        Assert.True(picture)
    End Sub

    <Fact>
    Sub Load_ShowsUserAliasesAndAddOnAliases()
        ' Blank lines with spaces, an indented comment and a command that the add-on table lacks are skipped.
        WritePgp(NewSupportFolder(), "acad.pgp", ";  header", "A,  *ARC", Markers(0), ";  between", Markers(2), ";  comment", "", "   ", "  ; indented",
                 "L,         *LINE", "CO,        *COPY", ";;***", ";;SKROTY DO MADZICADA", ";;***", "ZW, *ZOOM_WSZYSTKO", ";, *ZOOM_OKNO", "QQ, *NIEZNANE", "  ")
        ' Open shows the form, and that raises Load, which reads the file just written.
        Using form As main_form = Open()
            ' Only L and CO are kept. They come after the second marker and before the ";;***"
            ' block, while comments, blank lines and space-only lines between them are dropped.
            Assert.Equal({"L=LINE", "CO=COPY"}, Pairs(form))
            Dim addOns As DataGridView = Find(Of DataGridView)(form, "DataGridView2")
            Assert.Equal(97, Column(addOns, 2).Length)
            ' ZW fills the alias cell of row 42. The ";, *ZOOM_OKNO" line shows as an empty string
            ' in row 43, and row 41 holds Nothing.
            Assert.Equal({Nothing, "ZW", ""}, Column(addOns, 0).Skip(41).Take(3))
            ' Column 2 holds the command name and column 1 its description, so a file line is
            ' matched to its row by command.
            Assert.Equal({"ZOOM_WSZYSTKO", "Zoom wszystko"}, {addOns.Item(2, 42).Value, addOns.Item(1, 42).Value})
            ' QQ names a command the add-on table lacks, so the line is skipped rather than added
            ' as a row.
            Assert.DoesNotContain("QQ", Column(addOns, 0))
        End Using
    End Sub

    <Fact>
    Sub Load_TakesAcadBeforeAcltAndEitherMarker()
        Dim polish() As String = {";  -- Skróty poleceń użytkownika --", ";", ";  -- Skróty poleceń użytkownika --"}
        ' With no acad.pgp present, aclt.pgp is read. The Polish marker is accepted too, and "Ł"
        ' checks that a non-ASCII alias survives code page 1250.
        WritePgp(NewSupportFolder(), "aclt.pgp", polish.Concat({"Ł,  *LINE"}).ToArray())
        Using form As main_form = Open()
            Assert.Equal({"Ł=LINE"}, Pairs(form))
        End Using

        ' When both files exist, only acad.pgp is read.
        Dim support As String = NewSupportFolder()
        WritePgp(support, "acad.pgp", Markers.Concat({"A1,  *ARC"}).ToArray())
        WritePgp(support, "aclt.pgp", Markers.Concat({"B1,  *BOX"}).ToArray())
        Using form As main_form = Open()
            Assert.Equal({"A1=ARC"}, Pairs(form))
        End Using

        NewSupportFolder()
        ' MessageBoxes must exist before Open, because the box is shown during Load and its timer
        ' ticks in the box's own loop.
        Using boxes As New MessageBoxes, form As main_form = Open()
            Assert.Equal({"Nie znaleziono pliku acad.pgp lub aclt.pgp!"}, boxes.Seen)
            Assert.Empty(Pairs(form))
            Assert.Empty(Column(Find(Of DataGridView)(form, "DataGridView2"), 1))
        End Using
    End Sub

    <Fact>
    Sub Save_RewritesTheFileItWasReadFrom()
        Dim support As String = NewSupportFolder()
        ' This is everything up to and including the second marker, and the saved file must begin
        ' with it unchanged.
        Dim header() As String = {";  Plik skrótów", "A,  *ARC", ";  -- Skróty poleceń użytkownika --", ";  Środek", ";  -- Skróty poleceń użytkownika --"}
        WritePgp(support, "aclt.pgp", header.Concat({";  komentarz", "L,  *LINE", "CO,  *COPY", "E,  *ERASE",
                 ";;***", ";;SKROTY DO MADZICADA", ";;***", "ZW, *ZOOM_WSZYSTKO", "ZO, *ZOOM_OKNO"}).ToArray())
        ' The form is not wrapped in Using because saving disposes it, which the test checks.
        Dim form As main_form = Open()
        Dim aliases As DataGridView = Find(Of DataGridView)(form, "DataGridView1"), addOns As DataGridView = Find(Of DataGridView)(form, "DataGridView2")
        ' L is renamed to LL and CO is blanked, so COPY must vanish from the saved file.
        aliases.Item(0, 0).Value = "LL"
        aliases.Item(0, 1).Value = ""
        addOns.Item(0, 42).Value = "Z1"
        addOns.Item(0, 43).Value = ""
        Using boxes As New MessageBoxes
            ' Saving shows a single message, which names the path it wrote; the test checks the
            ' tail of that path.
            Find(Of Button)(form, "zapisz_button").PerformClick()
            Assert.Single(boxes.Seen)
            Assert.Contains("\support\aclt.pgp ", boxes.Seen(0))
        End Using
        Assert.True(form.IsDisposed)
        ' The save goes back to aclt.pgp, the file that was read, and does not create acad.pgp.
        Assert.False(File.Exists(Path.Combine(support, "acad.pgp")))
        Dim saved As String = File.ReadAllText(Path.Combine(support, "aclt.pgp"), Cp1250)
        Assert.StartsWith(String.Join(vbCrLf, header) & vbCrLf, saved)
        Assert.Contains(";  Aby zapewnić poprawną migrację", saved)
        ' Entries are written with a single space after the comma whatever the spacing was before,
        ' and the blanked row leaves no line.
        Assert.Contains(vbCrLf & "LL, *LINE" & vbCrLf & "E, *ERASE" & vbCrLf, saved)
        Assert.DoesNotContain("COPY", saved)
        Assert.Contains(vbCrLf & ";;SKROTY DO MADZICADA" & vbCrLf, saved)
        ' An add-on row with no alias in the file is still written, with ";" as its alias.
        Assert.Contains(vbCrLf & ";, *LINIA_ODNIESIENIA" & vbCrLf, saved)
        Assert.Contains(vbCrLf & "Z1, *ZOOM_WSZYSTKO" & vbCrLf & ";, *ZOOM_OKNO" & vbCrLf, saved)
        ' Opening a new form reads the saved edits back through Load.
        Using again As main_form = Open()
            Assert.Equal({"LL=LINE", "E=ERASE"}, Pairs(again))
            Assert.Equal({"Z1", ""}, Column(Find(Of DataGridView)(again, "DataGridView2"), 0).Skip(42).Take(2))
        End Using
    End Sub

    <Fact>
    Sub Cancel_ClosesAndLeavesTheFile()
        Dim support As String = NewSupportFolder()
        WritePgp(support, "acad.pgp", Markers.Concat({"L,  *LINE"}).ToArray())
        ' The raw bytes are kept so that any rewrite, even an identical-looking one, would fail
        ' the comparison.
        Dim before() As Byte = File.ReadAllBytes(Path.Combine(support, "acad.pgp"))
        Dim form As main_form = Open()
        Find(Of DataGridView)(form, "DataGridView1").Item(0, 0).Value = "X"
        Find(Of Button)(form, "anuluj_button").PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal(before, File.ReadAllBytes(Path.Combine(support, "acad.pgp")))
    End Sub

    <Fact>
    Sub Sort_TogglesEachGridByItsSecondColumn()
        WritePgp(NewSupportFolder(), "acad.pgp", Markers.Concat({"L,  *LINE", "A,  *ARC", "M,  *MOVE"}).ToArray())
        Using form As main_form = Open()
            ' Tab 0 pairs Button2 with DataGridView1, and tab 1 pairs Button1 with DataGridView2.
            For Each tab As Integer In {0, 1}
                Find(Of TabControl)(form, "TabControl1").SelectedIndex = tab
                Dim button As Button = Find(Of Button)(form, {"Button2", "Button1"}(tab))
                Dim grid As DataGridView = Find(Of DataGridView)(form, {"DataGridView1", "DataGridView2"}(tab))
                Dim ascending() As String = Column(grid, 1).OrderBy(Function(s) s, StringComparer.CurrentCulture).ToArray()
                ' The first click sorts A-Z and relabels the button "SORTUJ Z-A". The second click
                ' reverses the order and restores the label.
                button.PerformClick()
                Assert.Equal(ascending, Column(grid, 1))
                Assert.Equal("SORTUJ Z-A", button.Text)
                button.PerformClick()
                Assert.Equal(ascending.Reverse(), Column(grid, 1))
                Assert.Equal("SORTUJ A-Z", button.Text)
            Next
        End Using
    End Sub

    <Fact>
    Sub Website_GoesToTheBrowserAndHintsShow()
        ' A browser opener first on PATH writes down each address it is handed.
        Dim bin As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "bin-" & Guid.NewGuid().ToString("N"))).FullName
        Dim opened As String = Path.Combine(bin, "opened")
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & opened & """" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & Path.Combine(bin, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
        WritePgp(NewSupportFolder(), "acad.pgp", Markers)
        Using form As main_form = Open()
            Dim link As LinkLabel = Find(Of LinkLabel)(form, "LinkLabel1")
            ' Clicking the credit label and clicking the link should each send the site address to
            ' the browser.
            Raise(Find(Of Label)(form, "creditlabel"), "OnClick", EventArgs.Empty)
            Raise(link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(link.Links(0)))
            ' ToolTip1 is not public, so it is read by reflection.
            Dim tips As ToolTip = CType(GetType(main_form).GetProperty("ToolTip1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), ToolTip)
            For Each name As String In {"creditlabel", "LinkLabel1", "Button1", "Button2"}
                Raise(Find(Of Control)(form, name), "OnMouseEnter", EventArgs.Empty)
                Assert.NotEmpty(tips.GetToolTip(Find(Of Control)(form, name)))
            Next
        End Using
        ' Each opener runs as a separate process, so the test polls up to 100 times 50 ms, five
        ' seconds in all, for both lines.
        For wait As Integer = 1 To 100
            If File.Exists(opened) AndAlso File.ReadAllLines(opened).Length = 2 Then Exit For
            Threading.Thread.Sleep(50)
        Next
        Assert.Equal({"http://www.cadtools.example", "http://www.cadtools.example"}, File.ReadAllLines(opened))
    End Sub

    ''' <summary>
    ''' The named protected On… method is found by reflection and invoked, which raises the matching
    ''' event on the control just as user input would.
    ''' </summary>
    Private Shared Sub Raise(ByVal control As Control, ByVal handler As String, ByVal e As EventArgs)
        control.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {e})
    End Sub
End Class
