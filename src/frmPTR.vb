' Lets the user pick filters over the product view vu_productList_PTR, load the matching rows into
' uGrid, and export that grid to a spreadsheet for editing. On load, main runs first and then
' LoadFilters fills the drop-downs from distinct values in the view. Choosing a company refills
' the division list. The load button turns every non-blank filter into a WHERE condition and binds
' the result to uGrid, whose layout handler sets widths, read-only cells and colours by column
' position. Export writes whatever uGrid currently holds, but only once every product has a GST
' rate.
Imports Infragistics.Excel
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid
Imports Infragistics.Win.UltraWinGrid.ExcelExport
Public Class frmPTR
    Private Sub frmPTR_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' main and LoadFilters share one Try, so an exception in main skips filter loading and
            ' is only logged.
            Call main()
            Call LoadFilters()

        Catch ex As Exception
            Call ErrorHandler.WriteErrorLog(ex.Message, False, "", "", False, "")
        End Try
     
    End Sub
    ''' <summary>
    ''' Rebinds each filter combo and clears its selection, so a blank combo later means no
    ''' condition in btnLoad_Click; also reached from Button1 to reset the filters.
    ''' </summary>
    Sub LoadFilters()
        Label10.Visible = False
        Label10.Refresh()

        Dim dt As DataTable
        Try
            ' DataSource is cleared first because a ComboBox does not allow its Items to be
            ' changed while it is bound.
            cmbCompany.DataSource = Nothing
            cmbCompany.Items.Clear()
            ' The union adds one 'All' row, because UNION removes duplicates, and btnLoad_Click
            ' maps it to no company condition; if the view has no rows, 'All' does not appear
            ' either.
            dt = conobj.GetDataTable("select distinct CompanyName  FROM vu_productList_PTR union select 'All' from vu_productList_PTR ", Nothing)
            With cmbCompany
                .DataSource = dt
                .DisplayMember = "CompanyName"
                ' Binding and clearing the selection raise cmbCompany_SelectedIndexChanged, which
                ' reloads cmbDivision for whatever text the combo then holds.
                .SelectedIndex = -1
            End With
            dt = Nothing

            cmbProdType.DataSource = Nothing
            cmbProdType.Items.Clear()
            dt = conobj.GetDataTable("select distinct category FROM vu_productList_PTR", Nothing)
            With cmbProdType
                .DataSource = dt
                .DisplayMember = "category"
                .SelectedIndex = -1
            End With
            dt = Nothing

            cmbGSTrate.DataSource = Nothing
            cmbGSTrate.Items.Clear()
            dt = conobj.GetDataTable("select distinct GSTRate FROM  vu_productList_PTR", Nothing)
            With cmbGSTrate
                .DataSource = dt
                .DisplayMember = "GSTRate"
                .SelectedIndex = -1
            End With
            dt = Nothing
            cmbVatRate.DataSource = Nothing
            cmbVatRate.Items.Clear()
            dt = conobj.GetDataTable("select distinct VatRate FROM  vu_productList_PTR", Nothing)
            With cmbVatRate
                .DataSource = dt
                .DisplayMember = "VatRate"
                .SelectedIndex = -1
            End With
            dt = Nothing
            ' These fixed phrases are compared by exact text in btnLoad_Click, so rewording one
            ' here needs the same change there.
            cmbStkSts.Items.Clear()
            cmbStkSts.Items.Add("Only Stock in hand items")
            cmbStkSts.Items.Add("Zero stock Items")
            cmbStkSts.Items.Add("All")
            ' Index 0 makes "Only Stock in hand items" the default, so a load without changes
            ' keeps only rows with Stock <> 0.
            cmbStkSts.SelectedIndex = 0
            dt = Nothing

        Catch ex As Exception
            Call ErrorHandler.WriteErrorLog(ex.Message, False, "", "", False, "")
        End Try
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Label10.Text = "Please Wait. Export is in progress"
        uGrid.Hide()
        Label10.Visible = True
        Label10.Refresh()
        Try
            ' isnull(GSTRate,'')='' counts both null and empty rates; the count comes back as
            ' Object and is compared with 0 through late binding.
            Dim missingGstCount As Object = conobj.GetValueFromTbl("select count(*) FROM  vu_productList_PTR where isnull(GSTRate,'')=''", True, Nothing, 30)
            If missingGstCount <> 0 Then
                MsgBox("You have not completed Product master GST rate update process completely. Around " & missingGstCount & " Products GST tax rate were not updated. Please follow the video link which will appear in the screen about 'GST rate bulk update' and try again", vbInformation)
                Label10.Visible = False
                Label10.Refresh()
                uGrid.Show()
                ' Exiting here skips the restore at the end of the method, which is why the label
                ' and grid are restored just above.
                Exit Sub
            End If


            ' The name holds day of month, hour and minute, e.g. the 5th at 14:07 gives
            ' PTRUpdateExport_051407.xls, so a second export in the same minute reuses that name.
            Dim filname As String = Application.StartupPath & "\PTRUpdateExport_" & Format(Now(), "ddHHmm") & ".xls"
            UGridExcelExporter.Export(uGrid, filname)
            If IO.File.Exists(filname) Then
                MsgBox("Data has been succeessfully Exported. Please review & fill the data and import it from MIT 'PTR update'  template", vbInformation)
                ' Opens the exported file with whatever program the system associates with .xls
                ' files.
                Process.Start(filname)
            End If
        Catch ex As Exception
            Call ErrorHandler.WriteErrorLog(ex.Message, False, "", "", False, "")
        End Try
        ' Runs after both success and a logged exception, because the Catch does not leave the
        ' method.
        Label10.Visible = False
        Label10.Refresh()
        uGrid.Show()
    End Sub
    
    ''' <summary>
    ''' Unlike export, missing GST rates only produce a warning here and the load still goes on.
    ''' </summary>
    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        Dim tbl As DataTable
        Dim cond As String = ""
        Dim Company_cond As String = ""
        Dim Category_cond As String = ""
        Dim Division_cond As String = ""
        Dim Gst_Cond As String = ""
        Dim Stock_cond As String = ""
        Dim Vat_cond As String = ""
        uGrid.Hide()

        Label10.Text = "Please Wait. Data is getting loaded"
        Label10.Visible = True
        Label10.Refresh()
        Try

            Dim missingGstCount As Object = conobj.GetValueFromTbl("select count(*) FROM  vu_productList_PTR where isnull(GSTRate,'')=''", True, Nothing, 30)
            If missingGstCount <> 0 Then
                MsgBox("You have not completed Product master GST rate update process completely. Around " & missingGstCount & " Products GST tax rate were not updated. Please follow the video link which will appear in the screen about 'GST rate bulk update' and try again", vbInformation)
            End If

            ' Any other text, "All" or typed text included, adds no stock condition.
            If cmbStkSts.Text = "Only Stock in hand items" Then
                Stock_cond = " Stock <> 0 and"
            ElseIf cmbStkSts.Text = "Zero stock Items" Then
                Stock_cond = " Stock = 0 and"
            Else
                Stock_cond = ""
            End If

            ' Every condition ends in " and" so the pieces can be joined directly; single quotes
            ' are doubled to stay inside the SQL string literal.
            If cmbCompany.Text <> "" Then
                If cmbCompany.Text = "All" Then
                    Company_cond = ""
                Else
                    Company_cond = " CompanyName = '" & cmbCompany.Text.Replace("'", "''") & "' and"
                End If
            End If


            If cmbProdType.Text <> "" Then
                Category_cond = " category = '" & cmbProdType.Text.Replace("'", "''") & "' and"
            End If

            If cmbDivision.Text <> "" Then
                Division_cond = " DivisionName = '" & cmbDivision.Text.Replace("'", "''") & "' and"
            End If

            If cmbGSTrate.Text <> "" Then
                Gst_Cond = " GSTRate = '" & cmbGSTrate.Text.Replace("'", "''") & "' and"
            End If

            If cmbVatRate.Text <> "" Then
                Vat_cond = " VatRate = '" & cmbVatRate.Text.Replace("'", "''") & "' and"
            End If

            ' Pieces join in this order: company, category, division, GST, VAT, stock.
            If Vat_cond <> "" Or Gst_Cond <> "" Or Division_cond <> "" Or Category_cond <> "" Or Company_cond <> "" Or Stock_cond <> "" Then
                cond = "where " & IIf(Company_cond <> "", Company_cond, "") & IIf(Category_cond <> "", Category_cond, "") & IIf(Division_cond <> "", Division_cond, "") & IIf(Gst_Cond <> "", Gst_Cond, "") & IIf(Vat_cond <> "", Vat_cond, "") & IIf(Stock_cond <> "", Stock_cond, "")
            End If

            If cond.Trim <> "" Then
                ' Removing four characters drops the trailing "and" and the space before it, e.g.
                ' "where  Stock = 0 and" becomes "where  Stock = 0".
                If cond.Substring(Len(cond) - 3) = "and" Then
                    cond = cond.Substring(0, Len(cond) - 4)

                End If
            End If


            ' The alias order fixes the grid positions that uGrid_InitializeLayout uses: 0
            ' ItemName through 10 Stock, 11 CurrentMargin, 12 RevisedPTR, 13 CompanyCode, 14
            ' RevisedPTRMarginAmt, 15 Itemcode, 16 ProductRowId; adding or moving a column shifts
            ' those indexes.
            tbl = conobj.GetDataTable("SELECT ItemName as [ItemName], CompanyName as [CompanyName], DivisionName as [DivisionName],Category, GSTRate as [GstPerc], VatRate [VatPerc] , selling_rate [SellingPrice] , PTS as [PurPrice] , MRP, BatchNo, Stock, current_ptr_margin_perc  as [CurrentMargin], revised_ptr  as [RevisedPTR],   CompanyCode, revised_margin_amount  as [RevisedPTRMarginAmt], Itemcode, Product_RowId as ProductRowId from vu_productList_PTR " & cond, Nothing)
            uGrid.DataSource = tbl
        Catch ex As Exception
            Call ErrorHandler.WriteErrorLog(ex.Message, False, "", "", False, "")
        Finally
            ' Only the local reference is cleared; the grid keeps the table as its DataSource.
            tbl = Nothing
        End Try
        ' The grid is shown again even after a failed query, still holding its previous data.
        uGrid.Show()
        Label10.Visible = False
        Label10.Refresh()
    End Sub


    ''' <summary>
    ''' Columns are addressed by index, so this depends on the column order of the SELECT in
    ''' btnLoad_Click.
    ''' </summary>
    Private Sub uGrid_InitializeLayout(sender As Object, e As Infragistics.Win.UltraWinGrid.InitializeLayoutEventArgs) Handles uGrid.InitializeLayout
        With uGrid
            .DisplayLayout.GroupByBox.Hidden = True

            .DisplayLayout.Bands(0).Columns(0).Width = 275
            .DisplayLayout.Bands(0).Columns(2).Width = 110
            .DisplayLayout.Bands(0).Columns(3).Width = 110
            .DisplayLayout.Bands(0).Columns(4).Width = 110
            .DisplayLayout.Bands(0).Columns(9).Width = 70
            ' Column 4 was sized just above, so its final width is 40.
            .DisplayLayout.Bands(0).Columns(4).Width = 40
            .DisplayLayout.Bands(0).Columns(5).Width = 40
            ' Column 2 is DivisionName and column 13 is CompanyCode; both stay in the data and in
            ' the export source but are not shown.
            .DisplayLayout.Bands(0).Columns(2).Hidden = True
            .DisplayLayout.Bands(0).Columns(13).Hidden = True

            ' Columns 0 to 10 and 13 are locked, which leaves 11, 12, 14, 15 and 16 editable.
            .DisplayLayout.Bands(0).Columns(0).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(1).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(2).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(3).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(4).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(5).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(6).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(7).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(8).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(9).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(10).CellActivation = Activation.NoEdit
            .DisplayLayout.Bands(0).Columns(13).CellActivation = Activation.NoEdit

            .DisplayLayout.Bands(0).Columns(6).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(11).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(12).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center
            .DisplayLayout.Bands(0).Columns(15).CellAppearance.TextHAlign = Infragistics.Win.HAlign.Center

            ' Green marks CurrentMargin; cyan marks RevisedPTR and RevisedPTRMarginAmt.
            .DisplayLayout.Bands(0).Columns(11).CellAppearance.BackColor = Color.LimeGreen
            .DisplayLayout.Bands(0).Columns(12).CellAppearance.BackColor = Color.Cyan
            .DisplayLayout.Bands(0).Columns(14).CellAppearance.BackColor = Color.Cyan

            .DisplayLayout.Bands(0).Columns(0).SortIndicator = UltraWinGrid.SortIndicator.Ascending

            .DisplayLayout.Bands(0).ColumnFilters.ClearAllFilters()
            .DisplayLayout.Override.HeaderAppearance.TextHAlign = HAlign.Center
            .DisplayLayout.Override.HeaderAppearance.BackColor = Color.Azure


            ' Clicking a cell enters edit mode directly in the columns left editable.
            .DisplayLayout.Override.CellClickAction = Infragistics.Win.UltraWinGrid.CellClickAction.Edit
            .DisplayLayout.Override.HeaderClickAction = Infragistics.Win.UltraWinGrid.HeaderClickAction.Select
        End With
    End Sub

    Private Sub cmbCompany_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCompany.SelectedIndexChanged
        Dim dt As DataTable

        ' Divisions are looked up by the exact company text, so a blank selection or 'All' only
        ' finds rows whose CompanyName equals that text.
        dt = conobj.GetDataTable("select distinct DivisionName  FROM  vu_productList_PTR where CompanyName ='" & cmbCompany.Text.Replace("'", "''") & "'", Nothing)
        With cmbDivision
            .DataSource = dt
            .DisplayMember = "DivisionName"
            .SelectedIndex = -1
        End With
        dt = Nothing
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Reloads the filter lists only; the grid keeps whatever data it already shows.
        LoadFilters()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://videos.example/ptr-update-help")
    End Sub
End Class
