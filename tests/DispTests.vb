''' <summary>FrmH2507MTB_Disp on its own, opened on a gdtbDisp made here, as the analysis loop opens it: sort, row colours, the double-click bound and the four outputs.</summary>
<TestFixture>
Public Class DispTests

    ''' <summary>
    ''' The cast reads the last entry of Application.OpenForms, so it throws InvalidCastException
    ''' whenever a dialog opened over the grid window is in front; Run then reports that step as
    ''' failed.
    ''' </summary>
    Private Shared Function Disp() As FrmH2507MTB_Disp
        Return CType(Top(), FrmH2507MTB_Disp)
    End Function

    ''' <summary>
    ''' Gives one key for each row of gdtbDisp, total row included, read from the grid's first
    ''' column in display order, so the array shows the order a sort left behind.
    ''' </summary>
    Private Shared Function Keys0() As String()
        Return Enumerable.Range(0, gdtbDisp.Rows.Count).Select(Function(i) CStr(Disp().MrsDisp.Rows(i).Cells(0).Value)).ToArray()
    End Function

    <Test>
    Public Sub HeaderClick_SortsDescendingThenAscending_TotalKeyStaysBlank()
        Init()
        ' The sort mode is a global, so it is set before the form opens rather than left as an
        ' earlier test put it.
        gintSortMode = 0
        ' Row index -1 makes the event a header click; the column is found by its name, so its
        ' position in the grid does not matter.
        ShowDisp(Data(5, 9, 7),
                 Sub() Mouse(Grid(Disp()), "OnColumnHeaderMouseClick", Grid(Disp()).Columns("lblKOSU").Index, -1),
                 Sub()
                     ' Descending by KOSU puts the total, 21, above 9, 7 and 5, and its key cell
                     ' is hidden while it sits on top.
                     Assert.That(Keys0(), [Is].EqualTo({"9999999999999999", "K2", "K3", "K1"}))
                     Assert.That(Disp().MrsDisp.Rows(0).Cells(0).Visible, [Is].False)
                     Mouse(Grid(Disp()), "OnColumnHeaderMouseClick", Grid(Disp()).Columns("lblZDKEI_HI").Index, -1)
                 End Sub,
                 Sub()
                     ' ZAIKO_HI is the same on every row: ORDER breaks the tie, ascending.
                     Assert.That(Keys0(), [Is].EqualTo({"K1", "K2", "K3", "9999999999999999"}))
                     ' After the re-sort the total is last and still hidden, while the new first
                     ' row shows its key, so the hiding follows the total row wherever it lands.
                     Assert.That(Disp().MrsDisp.Rows(3).Cells(0).Visible, [Is].False)
                     Assert.That(Disp().MrsDisp.Rows(0).Cells(0).Visible, [Is].True)
                     ' F1 must end the dialog so that ShowDialog in ShowDisp returns; a form left
                     ' open makes Run fail after 300 idle ticks, about 30 seconds at 100 ms a
                     ' tick.
                     Key(Disp(), Keys.F1)
                 End Sub)
    End Sub

    <Test>
    Public Sub CurrentRow_IsRed_RowLeftIsBlackOnWhite()
        Init()
        ' Making row 1 current is all it takes to recolour it; the next tick checks that row 0,
        ' which is not current, keeps black text on white.
        ShowDisp(Data(1, 2, 3),
                 Sub() Grid(Disp()).CurrentCell = Grid(Disp()).Rows(1).Cells(0),
                 Sub()
                     Assert.That(Disp().MrsDisp.Rows(1).DefaultCellStyle.ForeColor, [Is].EqualTo(Color.Red))
                     Assert.That(Disp().MrsDisp.Rows(0).DefaultCellStyle.ForeColor, [Is].EqualTo(Color.Black))
                     Assert.That(Disp().MrsDisp.Rows(0).BackColor, [Is].EqualTo(Color.White))
                     Key(Disp(), Keys.F1)
                 End Sub)
    End Sub

    <Test>
    Public Sub DoubleClick_AtLevel7_OpensNoNext()
        Init()
        ShowDisp(Data(1),
                 Sub()
                     ' The level is raised only after the form was built at level 1, so just the
                     ' double-click sees 7; the next tick finds the grid window still in front, so
                     ' no Next dialog opened.
                     gintBunseki_Line = 7
                     Mouse(Grid(Disp()), "OnCellMouseDoubleClick", 1, 0)
                 End Sub,
                 Sub()
                     Assert.That(Top(), [Is].InstanceOf(GetType(FrmH2507MTB_Disp)))
                     Key(Disp(), Keys.F1)
                 End Sub)
    End Sub

    <Test>
    Public Sub F8_WritesCsv_FileOpenElsewhereGives21()
        Dim strDir As String = Init()
        Dim strFile As String = Path.Combine(strDir, "店舗売上詳細分析表_H2507MTB.csv")
        ' The file is created and held open so that the first F8 meets a file it cannot write;
        ' AcceptButton answers the dialog that F8 puts in front.
        Dim fsOpen As FileStream = File.Create(strFile)
        Dim strLines() As String

        ' Both last-used values are cleared so the asserts can tell a failed write, which leaves
        ' PATHLast empty, from a finished one, which stores strDir.
        gintIniCSV_WRITE_Last = 0
        gstrIniCSV_WRITE_PATHLast = ""
        ShowDisp(Data(1, 2),
                 Sub() Key(Disp(), Keys.F8),
                 Sub() Top().AcceptButton.PerformClick(),
                 Sub()
                     Assert.That(Disp().CntFP.mcntFPstrMsg, [Is].EqualTo("書き込みで使用するファイルはすでにオープンされています"))
                     ' Length 0 shows that nothing reached the file while the other handle held
                     ' it; that handle is then closed so the second F8 can write.
                     Assert.That(fsOpen.Length, [Is].EqualTo(0))
                     Assert.That(gstrIniCSV_WRITE_PATHLast, [Is].Empty, "a folder is remembered only after the whole file")
                     fsOpen.Dispose()
                     Key(Disp(), Keys.F8)
                 End Sub,
                 Sub() Top().AcceptButton.PerformClick(),
                 Sub()
                     Assert.That(Disp().CntFP.mcntFPstrMsg, [Is].EqualTo("ＣＳＶ書出しが終了しました。"))
                     ' Three matches the three rows Data(1, 2) builds, total included, although
                     ' only the two detail rows reach the file.
                     Assert.That(Disp().CntFP.mcntFPintPbar, [Is].EqualTo({3, 3}))
                     Key(Disp(), Keys.F1)
                 End Sub)

        ' Code page 932 is Shift_JIS, the encoding in which the Japanese text of the expected
        ' lines is compared.
        strLines = File.ReadAllLines(strFile, System.Text.Encoding.GetEncoding(932))
        Assert.That(strLines.Length, [Is].EqualTo(4), "name, headers, two detail rows and no total row")
        Assert.That(strLines(0), [Is].EqualTo("店舗売上詳細分析表_H2507MTB"))
        Assert.That(strLines(1), [Is].EqualTo("店舗,店舗名称,個数,客単個数,個数構成比,個数前年比,客数,客数構成比,客数前年比,売上金額,客単価," &
                                              "一品単価,売上構成比,値引額,売上前年比,粗利額,粗利率,粗利構成比,粗利前年比,売上予算比,粗利予算比," &
                                              "在庫数,在庫原価,在庫売価,在庫構成比,回転率,消化率,損益率,在庫予算比,"))
        ' Data sets figure column c to (c - 5) + 0.1234 and then overwrites KOSU with 1, so each
        ' field is one such value rounded for its column: 2.1234 becomes 2.1, 3.1234 becomes 3.12
        ' and 8.1234 becomes 8, while 粗利率 shows 15.1234 as 1512.34, times 100 with two decimals;
        ' every line ends in a comma.
        Assert.That(strLines(2), [Is].EqualTo("K1,N1,1,2.1,3.12,4.12,5,6.12,7.12,8,9,10,11.12,12,13.12,14,1512.34,16.12,17.12,18.12,19.12," &
                                              "20,21,22,23.12,24.12,25.12,26.12,27.12,"))
        ' The folder is stored only by the second write, the one that finished.
        Assert.That(gstrIniCSV_WRITE_PATHLast, [Is].EqualTo(strDir))
    End Sub

    <Test>
    Public Sub F7_WritesPdfPagesByRows_FileOpenElsewhereGives21()
        ' Init returns the new temporary folder that it also set as the PDF path, so this is the
        ' file the form writes.
        Dim strFile As String = Path.Combine(Init(), "店舗売上詳細分析表_H2507MTB.PDF")
        Dim fsOpen As FileStream = File.Create(strFile)

        ' KOSU 1 to 150 plus the total row give 151 rows, split 72, 72 and 7, three pages; the \b
        ' in the pattern keeps "/Type /Pages" from being counted.
        ShowDisp(Data(Enumerable.Range(1, 150).ToArray()),
                 Sub() Key(Disp(), Keys.F7),
                 Sub() Top().AcceptButton.PerformClick(),
                 Sub()
                     Assert.That(Disp().CntFP.mcntFPstrMsg, [Is].EqualTo("書き込みで使用するファイルはすでにオープンされています"))
                     Assert.That(fsOpen.Length, [Is].EqualTo(0))
                     fsOpen.Dispose()
                     Key(Disp(), Keys.F7)
                 End Sub,
                 Sub() Top().AcceptButton.PerformClick(),
                 Until(Function() TypeOf Top() Is FrmH2507MTB_Disp),
                 Sub() Key(Disp(), Keys.F1))

        ' 151 rows, 72 a page.
        Assert.That(Text.RegularExpressions.Regex.Matches(File.ReadAllText(strFile), "/Type\s*/Page\b").Count, [Is].EqualTo(3))
    End Sub

    <Test>
    Public Sub F6_PrintsOnDefaultPrinter()
        ' The print output is looked for in the file named by H2507MTB_PRINTER_FILE, or in the
        ' spool path when that variable is unset.
        Dim strOut As String = If(Environment.GetEnvironmentVariable("H2507MTB_PRINTER_FILE"), "/var/spool/h2507mtb/print.out")
        Dim dtmEnd As Date

        Init()
        ' Deleting the file first keeps an earlier run's output from passing the check.
        File.Delete(strOut)
        ShowDisp(Data(1, 2),
                 Sub() Key(Disp(), Keys.F6),
                 Until(Function() TypeOf Top() Is FrmH2507MTB_Disp),
                 Sub()
                     Assert.That(Disp().CntFP.mcntFPstrMsg, [Is].EqualTo("印刷が終了しました。"))
                     Key(Disp(), Keys.F1)
                 End Sub)

        ' The output may land after the grid window is back in front, so the file is polled every
        ' 200 ms for up to 60 seconds; if it never fills, ReadAllText or the %!PS check below
        ' fails.
        dtmEnd = Now.AddSeconds(60)
        Do Until File.Exists(strOut) AndAlso New FileInfo(strOut).Length > 0 OrElse Now > dtmEnd
            Threading.Thread.Sleep(200)
        Loop
        ' %!PS opens a PostScript document, so rendered pages reached the output.
        Assert.That(File.ReadAllText(strOut), Does.StartWith("%!PS"))
    End Sub

    <Test>
    Public Sub F5_ShowsReportInViewer()
        Init()
        ShowDisp(Data(Enumerable.Range(1, 100).ToArray()),
                 Sub() Key(Disp(), Keys.F5),
                 Sub()
                     Assert.That(CType(Top(), mFrmRptPrint).Viewer1.Controls.Count, [Is].EqualTo(2), "pages")
                     Top().Close()
                 End Sub,
                 Sub() Key(Disp(), Keys.F1))
    End Sub

End Class
