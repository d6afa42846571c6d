Imports NPOI.HSSF.UserModel

''' <summary>
''' Each test builds a fresh database and window through OpenWindow, then drives the window's
''' private handlers with Raise. It checks lists, grid rows and layout, message texts, the exported
''' .xls and the error log.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' Sun Remedies has three products, two in stock and Diclofenac Gel at zero stock. Nova Health
    ''' has only Vitamin C. GST rates are strings, so they sort as text.
    ''' </summary>
    Private ReadOnly Shop As Object()() = {
        Product(1, "Ciprofloxacin", "Sun Remedies", "Acute Care", "Tablet", "12", "5", 72D, 105D, 40D),
        Product(2, "Azithromycin", "Sun Remedies", "Acute Care", "Tablet", "12", "5", 61.5D, 89D, 25D),
        Product(3, "Diclofenac Gel", "Sun Remedies", "Pain Care", "Ointment", "18", "5", 48D, 70D, 0D),
        Product(4, "Vitamin C", "Nova Health", "Nutrition", "Tablet", "5", "0", 22D, 30D, 120D)}

    <Fact>
    Public Sub StartFillsTheFiltersFromTheViewAndDivisionsFollowTheCompany()
        Dim form = OpenWindow(True, Shop)

        Assert.Equal({"All", "Nova Health", "Sun Remedies"}, Items(form.cmbCompany))
        ' These lists are sorted before comparing, so only their contents are checked, not the
        ' window's order.
        Assert.Equal({"Ointment", "Tablet"}, Items(form.cmbProdType).OrderBy(Function(s) s))
        Assert.Equal({"12", "18", "5"}, Items(form.cmbGSTrate).OrderBy(Function(s) s))
        Assert.Equal({"0", "5"}, Items(form.cmbVatRate).OrderBy(Function(s) s))
        Assert.Equal({"Only Stock in hand items", "Zero stock Items", "All"}, Items(form.cmbStkSts))
        Assert.Equal("Only Stock in hand items", form.cmbStkSts.Text)
        ' The company list is filled but nothing is selected yet.
        Assert.Equal("", form.cmbCompany.Text)

        Choose(form.cmbCompany, "Sun Remedies")
        Assert.Equal({"Acute Care", "Pain Care"}, Items(form.cmbDivision).OrderBy(Function(s) s))

        ' The hidden "clear filter" button loads the lists anew, with no company chosen.
        Raise(form, "Button1_Click")
        ' Three items rather than five shows the list is emptied before it is filled again.
        Assert.Equal("", form.cmbCompany.Text)
        Assert.Equal(3, form.cmbCompany.Items.Count)
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub LoadShowsTheMatchingRowsWithTheViewsMarginsInTheGridsLayout()
        Dim form = OpenWindow(True, Shop)
        Choose(form.cmbCompany, "Sun Remedies")

        Assert.Empty(Raise(form, "btnLoad_Click"))

        Dim grid = form.uGrid
        Dim rows = grid.Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).ToList()
        ' Diclofenac Gel has zero stock, so the default in-stock filter leaves two rows in name
        ' order, which makes cipro rows(1).
        Assert.Equal({"Azithromycin", "Ciprofloxacin"}, rows.Select(Function(r) CStr(r.Cells("ItemName").Value)))
        Dim cipro = rows(1)
        Assert.Equal(28.0, CDbl(cipro.Cells("CurrentMargin").Value), 6)
        Assert.Equal(67.5, CDbl(cipro.Cells("RevisedPTR").Value), 6)
        Assert.Equal(26.25, CDbl(cipro.Cells("RevisedPTRMarginAmt").Value), 6)

        Assert.Equal(17, grid.Columns.Count)
        Assert.Equal({"DivisionName", "CompanyCode"}, grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) Not c.Visible).Select(Function(c) c.Name))
        Assert.Equal({11, 12, 14, 15, 16}, grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) Not c.ReadOnly).Select(Function(c) c.Index))
        Assert.Equal(Color.LimeGreen, grid.Columns("CurrentMargin").DefaultCellStyle.BackColor)
        Assert.Equal(Color.Cyan, grid.Columns("RevisedPTR").DefaultCellStyle.BackColor)
        Assert.Equal(Color.Cyan, grid.Columns("RevisedPTRMarginAmt").DefaultCellStyle.BackColor)
        Assert.Equal(275, grid.Columns("ItemName").Width)

        ' Zero stock, and "All" companies with all stock.
        Choose(form.cmbStkSts, "Zero stock Items")
        Raise(form, "btnLoad_Click")
        ' Sun Remedies is still chosen, so only Diclofenac Gel remains.
        Assert.Equal(1, grid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        Choose(form.cmbCompany, "All")
        Choose(form.cmbStkSts, "All")
        Raise(form, "btnLoad_Click")
        ' With All in both lists, all four products show.
        Assert.Equal(4, grid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub ProductsWithoutGstRateAreCountedOnLoadAndStopTheExport()
        Dim form = OpenWindow(True, Shop.Concat({
            Product(5, "Cough Syrup", "Nova Health", "Respiratory", "Syrup", "", "5", 58D, 85D, 15D),
            Product(6, "ORS Powder", "Nova Health", "Nutrition", "Powder", DBNull.Value, "0", 14.5D, 21D, 3D)}).ToArray())
        DeleteExports()

        Dim warning = Assert.Single(Raise(form, "btnLoad_Click"))
        Assert.Contains("Around 2 Products", warning)
        ' The empty-string and NULL GST rates both count toward the two. With no company chosen,
        ' all five in-stock products show and Diclofenac Gel is left out.
        Assert.Equal(5, form.uGrid.Rows.Cast(Of DataGridViewRow)().Count(Function(r) Not r.IsNewRow))

        Dim refusal = Assert.Single(Raise(form, "btnExport_Click"))
        Assert.Contains("Around 2 Products", refusal)
        Assert.Empty(IO.Directory.GetFiles(Application.StartupPath, "PTRUpdateExport_*.xls"))
        Assert.Equal("", ErrorLog())
    End Sub

    <Fact>
    Public Sub ExportWritesTheGridWithTheUsersEditsToTheXls()
        Dim form = OpenWindow(True, Shop)
        DeleteExports()
        Choose(form.cmbCompany, "Sun Remedies")
        Raise(form, "btnLoad_Click")
        ' Row 0 is Azithromycin, and the file must carry this edit instead of the loaded value.
        form.uGrid.Rows(0).Cells("RevisedPTR").Value = 55.5

        Dim messages = Raise(form, "btnExport_Click")

        Assert.Contains("succeessfully Exported", Assert.Single(messages))
        Dim file = Assert.Single(IO.Directory.GetFiles(Application.StartupPath, "PTRUpdateExport_*.xls"))
        Assert.Matches("PTRUpdateExport_\d{6}\.xls$", file)
        Using stream = IO.File.OpenRead(file)
            Dim sheet = New HSSFWorkbook(stream).GetSheetAt(0)
            Dim header = sheet.GetRow(0)
            ' LastCellNum is one past the last cell, so 15 cells means the 17 columns less the two
            ' hidden ones.
            Assert.Equal(15, header.LastCellNum)
            Assert.Equal("ItemName", header.GetCell(0).StringCellValue)
            Assert.Equal("RevisedPTR", header.GetCell(11).StringCellValue)
            ' Row 0 is the header, so LastRowNum 2 means two product rows: Azithromycin with the
            ' edited 55.5 and Ciprofloxacin with its own 67.5.
            Assert.Equal(2, sheet.LastRowNum)
            Assert.Equal("Azithromycin", sheet.GetRow(1).GetCell(0).StringCellValue)
            Assert.Equal(55.5, sheet.GetRow(1).GetCell(11).NumericCellValue)
            Assert.Equal(67.5, sheet.GetRow(2).GetCell(11).NumericCellValue, 6)
        End Using
        ' All tests share the start folder, so removing the file keeps later no-export checks
        ' valid.
        DeleteExports()
    End Sub

    <Fact>
    Public Sub FailingQueriesAreLoggedAndTheWindowStaysUsable()
        ' Without the schema, ProductMaster exists but vu_productList_PTR does not, so every query
        ' on it fails.
        Dim form = OpenWindow(False)

        Raise(form, "btnLoad_Click")
        Raise(form, "btnExport_Click")

        ' The log was emptied before LoadFilters ran, so the three lines include failures from
        ' filling the filters as well as from both buttons. Raise invokes by reflection, so an
        ' exception escaping a handler would fail this test.
        Assert.Equal(3, Text.RegularExpressions.Regex.Matches(ErrorLog(), "no such table: vu_productList_PTR").Count)
    End Sub

    ''' <summary>
    ''' Clears earlier exports so each test sees only files it made.
    ''' </summary>
    Private Sub DeleteExports()
        For Each old In IO.Directory.GetFiles(Application.StartupPath, "PTRUpdateExport_*.xls")
            IO.File.Delete(old)
        Next
    End Sub

End Class
