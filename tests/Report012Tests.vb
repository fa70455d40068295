' Part 012: print on the PDF printer, preview the pages, write the image.
Imports System.Drawing.Printing
Imports System.Diagnostics
Imports System.IO
Imports Dbi.WinControl.Schedule

Public Class Report012Tests
    Implements IDisposable
    ''' <summary>
    ''' Each instance of the test class opens its own reporting form and the schedule control on it,
    ''' and Dispose releases the form when the test ends.
    ''' </summary>
    Private ReadOnly f As dbiScheduleReporting.formMain = Open(Of dbiScheduleReporting.formMain)()
    Private ReadOnly s As dbiSchedule = Schedule(f)

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Sub Tab(index As Integer)
        ' Changing SelectedIndex raises the tab control's events, and the pump lets the resulting
        ' layout and painting finish before the caller works on the page.
        Find(Of TabControl)(f, "TabControl1").SelectedIndex = index
        Pump()
    End Sub

    ''' <summary>The PDF printer's output folder (cups-pdf writes to ~/PDF).</summary>
    Private Shared ReadOnly Output As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "PDF")

    ''' <summary>The PDF that a print leaves, waited for.</summary>
    Private Shared Function NewPdf(action As Action) As FileInfo
        ' Takes a snapshot of every file already in the output folder. When the folder does not
        ' exist yet, the set is empty, so any file that appears later counts as new.
        Dim before As New HashSet(Of String)(If(Directory.Exists(Output), Directory.GetFiles(Output), {}))
        action()
        ' Polls up to 150 times with a 200 ms sleep between rounds, so it waits about 30 seconds
        ' before giving up and returning Nothing.
        For i As Integer = 1 To 150
            If Directory.Exists(Output) Then
                ' Only PDFs that are absent from the snapshot and already hold bytes qualify. A
                ' zero-length file is skipped until a later round sees it grow.
                Dim made = Directory.GetFiles(Output, "*.pdf").Where(Function(p) Not before.Contains(p)).Select(Function(p) New FileInfo(p)).FirstOrDefault(Function(fi) fi.Length > 0)
                If made IsNot Nothing Then
                    ' After a file first has bytes, a further half second passes before it is
                    ' returned, so the writer can finish before callers read and parse it.
                    Threading.Thread.Sleep(500)
                    Return made
                End If
            End If
            Threading.Thread.Sleep(200)
        Next
        Return Nothing
    End Function

    ''' <summary>The pages the preview dialog holds, counted by printing its document to a preview.</summary>
    Private Function PreviewPages() As Integer
        ' The array stays Nothing if the dialog handler never runs, and Length then throws instead
        ' of returning zero.
        Return PreviewSheets().Length
    End Function

    Private Function PreviewSheets() As PreviewPageInfo()
        Dim pages As PreviewPageInfo() = Nothing
        ' Clicking the preview button opens a modal dialog. The second lambda runs while that
        ' dialog is open and receives it.
        WhileModal(Sub() Click(f, "btnPreview"), Sub(dlg)
                                                    Dim doc As PrintDocument = CType(dlg, PrintPreviewDialog).Document
                                                    Dim preview As New PreviewPrintController
                                                    ' Swapping in a PreviewPrintController makes Print
                                                    ' render the pages into memory instead of sending
                                                    ' them to a printer, so GetPreviewPageInfo returns
                                                    ' one entry per rendered page.
                                                    doc.PrintController = preview
                                                    doc.Print()
                                                    pages = preview.GetPreviewPageInfo()
                                                    ' Closing the dialog ends the modal loop that the
                                                    ' click started.
                                                    dlg.Close()
                                                End Sub)
        Return pages
    End Function

    ''' <summary>What a poppler tool prints of a PDF.</summary>
    Private Shared Function Poppler(tool As String, args As String) As String
        ' Standard output can only be redirected with shell execution off, and the tool is found
        ' by name on the path.
        Dim run As New ProcessStartInfo(tool, args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using p As Process = Process.Start(run)
            ' Reading all output before WaitForExit keeps the child from blocking on a full pipe
            ' while this side waits for it to exit.
            Poppler = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        End Using
    End Function

    ''' <summary>The printed pages, whether each holds its "Page n" footer (pdftotext's word boxes), and whether each is landscape as it shows, turned by its rotation (pdfinfo).</summary>
    Private Shared Sub AssertFootersOnThePage(pdf As FileInfo, landscape As Boolean)
        ' With -bbox, pdftotext writes an HTML-like listing with one page element per page and one
        ' element per word. The trailing dash sends the listing to standard output.
        Dim words As String = Poppler("pdftotext", "-bbox """ & pdf.FullName & """ -")
        Dim pages = Text.RegularExpressions.Regex.Matches(words, "<page ")
        Assert.True(pages.Count > 0)
        ' Each page must have one word that is exactly Page, matched as the text between > and <.
        ' Any other such word would raise the count.
        Assert.Equal(pages.Count, Text.RegularExpressions.Regex.Matches(words, ">Page<").Count)
        ' Asking for pages 1 through the count makes pdfinfo print a size line and a rot line per
        ' page, captured as width, height and rotation in degrees.
        Dim info As String = Poppler("pdfinfo", "-f 1 -l " & pages.Count & " """ & pdf.FullName & """")
        Dim sizes = Text.RegularExpressions.Regex.Matches(info, "size:\s+([\d.]+) x ([\d.]+)")
        Dim turns = Text.RegularExpressions.Regex.Matches(info, "rot:\s+(\d+)")
        Assert.Equal(pages.Count, sizes.Count)
        For i As Integer = 0 To sizes.Count - 1
            Dim wide As Boolean = CDbl(sizes(i).Groups(1).Value) > CDbl(sizes(i).Groups(2).Value)
            ' A page reads as landscape when it is wider than tall with no quarter turn, or taller
            ' than wide with one. For example, 595 x 842 at rot 90 gives False Xor True, so
            ' landscape, and rot 270 counts the same because 270 Mod 180 is 90.
            Assert.Equal(landscape, wide Xor CInt(turns(i).Groups(1).Value) Mod 180 = 90)
        Next
    End Sub

    <Fact>
    Public Sub J3_PrintOnTheDefaultPrinterInLandscape()
        Tab(0)
        ' With this box ticked, the print button goes straight to the default printer, which has
        ' to be the PDF printer whose folder NewPdf watches.
        Check(f, "CheckBoxPrintDefaultLandscape")
        Dim pdf = NewPdf(Sub() Click(f, "btnPrint"))
        Assert.NotNull(pdf)
        ' A PDF begins with the characters %PDF, and those are ASCII, so they read correctly as
        ' text.
        Assert.Equal("%PDF", File.ReadAllText(pdf.FullName).Substring(0, 4))
        AssertFootersOnThePage(pdf, True)
    End Sub

    <Fact>
    Public Sub J3_PrintAsksForThePrinterFirst()
        Tab(0)
        ' Unticked, the click opens a printer dialog first. The dialog handler runs inside
        ' NewPdf's action, so the folder snapshot is taken before anything can print.
        Check(f, "CheckBoxPrintDefaultLandscape", False)
        Dim asked As Boolean = False
        Dim pdf = NewPdf(Sub() WhileModal(Sub() Click(f, "btnPrint"), Sub(dlg)
                                                                          asked = True
                                                                          ' Setting DialogResult to OK closes the modal dialog
                                                                          ' as accepted, which lets the print go ahead.
                                                                          dlg.DialogResult = DialogResult.OK
                                                                      End Sub))
        Assert.True(asked)
        Assert.NotNull(pdf)
        AssertFootersOnThePage(pdf, False)
    End Sub

    <Fact>
    Public Sub J4_J5_J6_PreviewPagesFollowTheOptions()
        Tab(1)
        Dim full = PreviewPages()
        Assert.True(full >= 1)
        ' Widening the preview's time distance yields more pages, while the control's own
        ' TimeDistance is asserted to stay at 120.
        Find(Of NumericUpDown)(f, "NumericUpDownPrintTimeDistancePreview").Value = 480
        Dim wide = PreviewPages()
        Assert.True(wide > full)
        Assert.Equal(120, s.TimeDistance)
        ' Previewing only the current view gives fewer pages than the widened full layout.
        Check(f, "RadioButtonPreviewCurrent")
        Assert.True(PreviewPages() < wide)
        Check(f, "CheckBoxPreviewPrintList")
        Assert.True(s.PrintListAlways)
        ' landscape: the preview's sheets are turned round, and hold the whole layout
        Check(f, "CheckBoxPreviewDefaultLandscape")
        Dim sheet = PreviewSheets()(0)
        Assert.True(sheet.PhysicalSize.Width > sheet.PhysicalSize.Height)
    End Sub

    <Fact>
    Public Sub J7_ImageFileInItsFormatAndSize()
        Tab(2)
        Check(f, "RadioButtonPNG")
        Dim path As String = System.IO.Path.GetFullPath("dbiScheduleImage.png")
        ' Removing a file left by an earlier run means the image read below can only come from
        ' this click.
        If File.Exists(path) Then File.Delete(path)
        Try
            ' The click writes the image and then opens it. A Win32Exception from that opening,
            ' however deeply wrapped, is swallowed because the file exists by then.
            Click(f, "btnImage")
        Catch ex As Exception When TypeOf ex.GetBaseException() Is ComponentModel.Win32Exception
            ' Debian's Mono 6.8 refuses to open a file that is not a program (see README).
        End Try
        Using img As Image = Image.FromFile(path)
            Assert.Equal(Imaging.ImageFormat.Png.Guid, img.RawFormat.Guid)
            ' With all days, the image spans the list area plus the sum of every segment's width
            ' in Item3.
            Assert.Equal(s.SchedLeft + s.Segments().Sum(Function(g) g.Item3), img.Width)
        End Using
        Check(f, "RadioButtonBMP")
        ' With all days off, the BMP is expected to be exactly SchedRight wide.
        Check(f, "CheckBoxAllDays", False)
        Try
            Click(f, "btnImage")
        Catch ex As Exception When TypeOf ex.GetBaseException() Is ComponentModel.Win32Exception
        End Try
        Using img As Image = Image.FromFile(System.IO.Path.GetFullPath("dbiScheduleImage.bmp"))
            Assert.Equal(Imaging.ImageFormat.Bmp.Guid, img.RawFormat.Guid)
            Assert.Equal(s.SchedRight, img.Width)
        End Using
    End Sub
End Class
