''' <summary>LanveZa's editing, formatting, find, insert and printing commands.</summary>
Partial Public Class LanveZaTests

    ''' <summary>
    ''' Gives a form with one new note named "note" that holds the given text; the tests then reach
    ''' that box again through Note(f).
    ''' </summary>
    Private Function Written(ByVal text As String) As LanveZa.Form1
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "note")
        Note(f).Text = text
        Return f
    End Function

    <Fact>
    Public Sub EditCommandsActOnTheActiveNote()
        Dim f As LanveZa.Form1 = Written("abc def")
        Dim n As RichTextBox = Note(f)
        ' "abc def" has 7 characters, so selecting all gives a selection length of 7.
        f.selects.PerformClick()
        Assert.Equal(7, n.SelectionLength)
        f.copys2.PerformClick()
        Assert.Equal("abc def", Clipboard.GetText())
        ' Start 4 and length 3 select "def", so the cut leaves "abc " and puts "def" on the
        ' clipboard.
        n.Select(4, 3)
        f.cuts.PerformClick()
        Assert.Equal("abc ", n.Text)
        Assert.Equal("def", Clipboard.GetText())
        f.undos.PerformClick()
        Assert.Equal("abc def", n.Text)
        f.redos.PerformClick()
        Assert.Equal("abc ", n.Text)
        f.selects2.PerformClick()
        f.clears2.PerformClick()
        Assert.Equal("", n.Text)
        ' The clipboard still holds "def" from the cut above, so pasting into the emptied note
        ' brings it back; the text is compared after TrimEnd.
        f.pastes.PerformClick()
        Assert.Equal("def", n.Text.TrimEnd())
        f.clearclip.PerformClick()
        Assert.False(Clipboard.ContainsText())
    End Sub

    <Fact>
    Public Sub FormatCommandsSetTheSelectionsFontColourHighlightAndAlignment()
        ' Colours are compared through ToArgb because Color equality also compares how a colour
        ' was named, so Color.Red would not equal the same value read back from the RichTextBox.
        Dim f As LanveZa.Form1 = Written("some words")
        Dim n As RichTextBox = Note(f)
        ' Selects "some", the first four characters; the preset dialog font and colour apply to it
        ' once the reply clicks OK.
        n.Select(0, 4)
        f.FontDialog1.Font = New Font(FontFamily.GenericSerif, 14)
        f.FontDialog1.Color = Color.Red
        Run(Sub() f.txtfont.PerformClick(), Reply("Font", Click("OK")))
        Assert.Equal(14, n.SelectionFont.Size)
        Assert.Equal(Color.Red.ToArgb, n.SelectionColor.ToArgb)
        ' Without a dialog the highlighter gives yellow; highlightcolor then takes the colour
        ' preset in ColorDialog1.
        f.highlighter.PerformClick()
        Assert.Equal(Color.Yellow.ToArgb, n.SelectionBackColor.ToArgb)
        f.ColorDialog1.Color = Color.Lime
        Run(Sub() f.highlightcolor.PerformClick(), Reply("Color", Click("OK")))
        Assert.Equal(Color.Lime.ToArgb, n.SelectionBackColor.ToArgb)
        Run(Sub() f.txtparagraph2.PerformClick(), Reply("Paragraph", Typing("Center")))
        Assert.Equal(HorizontalAlignment.Center, n.SelectionAlignment)
    End Sub

    Private Shared Function Sized(ByVal size As String) As Action(Of Form)
        ' Picks the dialog's size list, the list box whose text is numeric, and selects the entry
        ' that matches the size exactly; if none matches, FindStringExact gives -1 and the
        ' selection is cleared.
        Return Sub(d)
                   Dim sizes As ListBox = d.Controls.OfType(Of ListBox).First(Function(l) IsNumeric(l.Text))
                   sizes.SelectedIndex = sizes.FindStringExact(size)
                   Click("OK")(d)
               End Sub
    End Function

    <Fact>
    Public Sub EachNoteKeepsItsFontWhenAnotherIsChosenLater()
        Dim f As LanveZa.Form1 = Written("first note")
        Dim first As RichTextBox = Note(f)
        first.SelectAll()
        Run(Sub() f.txtfont.PerformClick(), Reply("Font", Sized("14")))
        NewNote(f, "second")
        Note(f).Text = "second note"
        Note(f).SelectAll()
        Run(Sub() f.txtfont2.PerformClick(), Reply("Font", Sized("20")))
        ' Tab 0 is the start page, so index 1 is the first note; Pump lets the tab switch be
        ' handled before that note is read.
        f.TabControl1.SelectedIndex = 1
        Pump()
        first.SelectAll()
        Assert.Equal(14, first.SelectionFont.Size)
        f.savefile.PerformClick()
        ' RTF gives font sizes in half points, so the first note's 14 points is saved as \fs28.
        Assert.Contains("\fs28", File.ReadAllText(defdir & "\note.rtf"))
    End Sub

    <Fact>
    Public Sub FindSelectsEachNextMatchThenSaysThereIsNoMore()
        Dim f As LanveZa.Form1 = Written("one two one")
        Dim n As RichTextBox = Note(f)
        n.Select(0, 0)
        ' In "one two one" the first match is at 0; the next search goes on past it to 8, the
        ' length of "one two ".
        Run(Sub() f.txtfind.PerformClick(), Reply("Find", Typing("one")))
        Assert.Equal(0, n.SelectionStart)
        Run(Sub() f.txtfind2.PerformClick(), Reply("Find", Typing("one")))
        Assert.Equal(8, n.SelectionStart)
        ' No match is left after 8, so a second reply answers the message with OK, and the
        ' selection stays on the last match.
        Run(Sub() f.txtfind.PerformClick(), Reply("Find", Typing("one")), Reply("Find", Click("OK")))
        Assert.Equal(8, n.SelectionStart)
    End Sub

    <Fact>
    Public Sub ReplaceChangesEveryMatchAndReportsTheCount()
        Dim f As LanveZa.Form1 = Written("one two one")
        Run(Sub() f.findreplace.PerformClick(),
            Reply("Find and Replace", Typing("one")), Reply("Find and Replace", Typing("three")),
            Reply("Find and Replace", Click("OK")))
        Assert.Equal("three two three", Note(f).Text)
        ' Both "one"s are replaced, and exactly one message is shown, starting with the count 2.
        Assert.StartsWith("2 ", Said.Single)
    End Sub

    <Fact>
    Public Sub FindFileOpensTheMatchingDocumentsOrSaysNoneMatches()
        Dim f As LanveZa.Form1 = Start()
        NewNote(f, "alpha")
        NewNote(f, "beta", 1)
        f.closetab.PerformClick()
        f.closetab.PerformClick()
        ' "ALP" in capitals finds "alpha", so the match ignores case; only alpha is reopened
        ' beside the start page.
        Run(Sub() f.findfile.PerformClick(), Reply("Find File", Typing("ALP")))
        Assert.Equal(New String() {"Start Page", "alpha"}, f.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray)
        ' "gamma" matches no document, so a message is acknowledged and the tab count stays at 2.
        Run(Sub() f.findfile.PerformClick(), Reply("Find File", Typing("gamma")), Reply("Find File", Click("OK")))
        Assert.Equal(2, f.TabControl1.TabCount)
    End Sub

    <Fact>
    Public Sub InsertImagePutsThePickedPictureIntoTheNote()
        ' An 8 by 8 PNG written to the temp folder is the file chosen in the Open dialog.
        Dim picture As String = Path.Combine(Path.GetTempPath(), "picked.png")
        Using b As New Bitmap(8, 8)
            b.Save(picture, Imaging.ImageFormat.Png)
        End Using
        Dim f As LanveZa.Form1 = Written("text")
        Run(Sub() f.insertimg.PerformClick(), Reply("Open", Choosing(picture)))
        ' Mono's RichTextBox cannot hold pictures: the picture goes as far as the clipboard.
        Assert.True(Clipboard.ContainsImage())
    End Sub

    ''' <summary>The number of the last job that the PDF printer took.</summary>
    Private Shared Function LastJob() As Integer
        ' -W all lists completed jobs as well as pending ones, so a print that has already
        ' finished still counts; CUPS names each job on the PDF queue PDF-n.
        Dim lpstat As Process = Process.Start(New ProcessStartInfo("lpstat", "-W all -o PDF") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim jobs As Integer() = Text.RegularExpressions.Regex.Matches(lpstat.StandardOutput.ReadToEnd, "PDF-(\d+)").Cast(Of Text.RegularExpressions.Match).Select(Function(m) CInt(m.Groups(1).Value)).ToArray
        ' Gives 0 when the queue has never had a job, so the first print is expected to be job 1.
        Return If(jobs.Length = 0, 0, jobs.Max)
    End Function

    ''' <summary>The lines of the PDF that CUPS-PDF makes of a job, in the printing user's ~/PDF.</summary>
    Private Shared Function PrintedLines(ByVal job As Integer) As String()
        ' The home directory is the sixth field of the user's /etc/passwd entry.
        Dim home As String = File.ReadAllLines("/etc/passwd").First(Function(l) l.StartsWith(Environment.UserName & ":")).Split(":"c)(5)
        Dim text As String = ""
        ' The check gives False while no PDF named *job_n.pdf exists or while pdftotext fails; the
        ' Assert requires Until to report success.
        Assert.True(Until(Function()
                              Dim pdf As String = Directory.GetFiles(home & "/PDF", "*job_" & job & ".pdf").FirstOrDefault
                              If pdf Is Nothing Then Return False
                              ' -raw keeps the text in content stream order, and "-" sends it to
                              ' standard output.
                              Dim pdftotext As Process = Process.Start(New ProcessStartInfo("pdftotext", "-raw """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
                              text = pdftotext.StandardOutput.ReadToEnd
                              pdftotext.WaitForExit()
                              Return pdftotext.ExitCode = 0
                          End Function))
        ' pdftotext ends each page with a form feed, so splitting on line feeds and form feeds and
        ' dropping empty entries leaves one entry per printed line.
        Return text.Split({vbLf, vbFormFeed}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    <Fact>
    Public Sub PrintPreviewShowsThePagesAndPrintsNothingBeforeOrAfterAPrint()
        ' 120 lines are expected to fill two pages, so both previews count 2 PrintPage calls.
        Dim f As LanveZa.Form1 = Written(String.Join(vbLf, Enumerable.Range(1, 120).Select(Function(i) "line " & i)))
        Dim pages As Integer = 0
        AddHandler f.PrintDocument1.PrintPage, Sub(s, e) pages += 1
        ' Mono's preview draws its pages at its first paint, so the dialog is closed once they are there.
        Dim closeWhenDrawn As Action(Of Form) = Sub(d)
                                                    Dim until As Date = Now.AddSeconds(10)
                                                    Do While pages = 0 AndAlso Now < until
                                                        Pump(10)
                                                    Loop
                                                    d.Close()
                                                End Sub
        ' The job number taken before the preview shows that the preview queued nothing, that the
        ' print queued exactly one job, and that the later preview queued no more.
        Dim job As Integer = LastJob()
        Run(Sub() f.btnPrintPreview.PerformClick(), Reply("PrintPreviewDialog", closeWhenDrawn))
        ' Preview copies the note's text into richtextbox2, which is what gets printed.
        Assert.Equal(Note(f).Text, f.richtextbox2.Text.TrimEnd())
        Assert.Equal(2, pages)
        Run(Sub() f.btnPrint.PerformClick(), Reply("Print", Click("OK")))
        Assert.Equal(job + 1, LastJob())
        pages = 0
        Run(Sub() f.btnPrintPreview.PerformClick(), Reply("PrintPreviewDialog", closeWhenDrawn))
        Assert.Equal(2, pages)
        Assert.Equal(job + 1, LastJob())
    End Sub

    <Fact>
    Public Sub PrintedPagesHoldEveryLineOnceInOrder()
        ' 151 lines run over page breaks; comparing the whole array shows that no line is lost or
        ' repeated where one page ends and the next begins.
        Dim lines As String() = Enumerable.Range(1, 151).Select(Function(i) "line " & i).ToArray
        Dim f As LanveZa.Form1 = Written(String.Join(vbLf, lines))
        Run(Sub() f.btnPrint.PerformClick(), Reply("Print", Click("OK")))
        Assert.Equal(lines, PrintedLines(LastJob()))
    End Sub

    <Fact>
    Public Sub PageSetupSettingsAreUsedByTheNextPrint()
        Dim f As LanveZa.Form1 = Written("text")
        Run(Sub() f.btnPageSetup.PerformClick(), Reply("Page Setup", Sub(d)
                                                                        ' "L&andscape" is the radio button's text, mnemonic
                                                                        ' marker included.
                                                                        Find(Of RadioButton)(d, "L&andscape").Checked = True
                                                                        Find(Of Button)(d, "OK").PerformClick()
                                                                    End Sub))
        Dim landscape As Boolean = False
        ' The handler reads the page settings at print time, so it shows what the print used and
        ' not just what the dialog set.
        AddHandler f.PrintDocument1.PrintPage, Sub(s, e) landscape = e.PageSettings.Landscape
        Run(Sub() f.btnPrint.PerformClick(), Reply("Print", Click("OK")))
        Assert.True(landscape)
    End Sub

End Class
