''' <summary>
''' Copies item master records, and optionally stock levels, from a back-office database into the
''' local MF and iciloc tables. Load stores the result of BackOffice() in bo, creates the ICPRC view
''' when it is missing, and fills the price-list box. btnImport_Click then uses bo and the selected
''' price list to build the item query, writes each returned row into MF, and can also rebuild
''' iciloc from a stock query. Load has to run before an import, because both bo and the price list
''' come from it. Checking the date picker turns off and disables the delete-items option, so an
''' import filtered by date can never truncate MF.
''' </summary>
Public Class frmImport
    ''' <summary>
    ''' Set only in Load. Import tests it against "DorroLor" and "ACCPAC" to choose its queries, and
    ''' the form title shows it.
    ''' </summary>
    Dim bo As String = ""
    Private Sub frmImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If the price-list query returns no rows, setting SelectedIndex to 0 raises an error.
        ' Resume Next skips it, so the form still opens and the title is still set.
        On Error Resume Next

        bo = BackOffice()
        Select Case bo
            ' Both back offices run the same steps here. The view's Active is always 1, so the
            ' active>0 filter lets every ICPCOD row through.
            Case "DorroLor"
                'Price List
                ERP.ExecuteNonQuery("if not exists(select name from sysobjects where name='ICPRC') 
	        and exists(select name from sysobjects where xtype='u' and name='ICPCOD')
		        EXEC('create view ICPRC as select PriceList, [DESC] PriceListName, 1 Active from ICPCOD')")
                Dim dtPriceList As New DataTable
                ' The display text joins the code and the name with a space, so code A1 with name
                ' Retail shows as "A1 Retail". The code alone is the value used by Import.
                dtPriceList = ERP.GetData("select pricelist +' '+pricelistname prc, pricelist from icprc where active>0 order by active")
                With lstPriceList
                    .DataSource = dtPriceList
                    .DisplayMember = "prc"
                    .ValueMember = "pricelist"
                    .SelectedIndex = 0
                End With

            Case "ACCPAC"
                'Price List
                ERP.ExecuteNonQuery("if not exists(select name from sysobjects where name='ICPRC') 
	        and exists(select name from sysobjects where xtype='u' and name='ICPCOD')
		        EXEC('create view ICPRC as select PriceList, [DESC] PriceListName, 1 Active from ICPCOD')")
                Dim dtPriceList As New DataTable
                dtPriceList = ERP.GetData("select pricelist +' '+pricelistname prc, pricelist from icprc where active>0 order by active")
                With lstPriceList
                    .DataSource = dtPriceList
                    .DisplayMember = "prc"
                    .ValueMember = "pricelist"
                    .SelectedIndex = 0
                End With

            ' Any other back office leaves the price list empty, and the item queries in Import
            ' are not built.
            Case Else

        End Select

        Me.Text = "Import from " & bo

    End Sub

    Private Sub dtpDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpDate.ValueChanged
        On Error Resume Next
        ' Checked comes from the picker's own checkbox. While a date limits the import, MF cannot
        ' be emptied.
        If Me.dtpDate.Checked Then
            Me.chkDeleteItems.Checked = False
            Me.chkDeleteItems.Enabled = False
        Else
            Me.chkDeleteItems.Enabled = True
        End If
    End Sub

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Try
            'Item Master Records
            pBar.Visible = True
            ' Import calls DoEvents, so the button stays disabled to stop a second click from
            ' starting another run.
            btnImport.Enabled = False
            lblStatus.Text = "Loading data (1 of 3) ..."
            Dim sSql As String = ""
            Dim dt As New DataTable
            If bo = "DorroLor" Then
                sSql = "select c.item ItemID, a.Descp, b.Price SRate,b.Disc DiscountPrice, a.stockunit Unit, 
	                a.Seg3Name ArticleNo, a.Seg1Name Deptt, a.ItemID FMTITEMNO, 0 TaxPer
                    from icitemv a inner join icpric b on a.itemid=b.itemid
	                inner join iciteml c on a.itemid=c.itemid
                    where pricelist='" & lstPriceList.SelectedValue.ToString.Replace("'", "''") & "' "

                If dtpDate.Checked Then
                    ' SYSDATE is compared as a number written as yyyyMMdd, while audittime is
                    ' compared as a quoted yyyy-MM-dd string. An item is selected if either its
                    ' price or its item record changed on or after the chosen day.
                    sSql &= " And (b.SYSDATE>=" & Format(Me.dtpDate.Value, "yyyyMMdd") & " Or a.audittime>='" & Format(Me.dtpDate.Value, "yyyy-MM-dd") & "') "
                End If
            End If
            If bo = "ACCPAC" Then
                ' The view is created only once. Its TaxPer is always 10, ArticleNo and Deptt are
                ' empty, and DiscountPrice is the same as BASEPRICE.
                If ERP.GetData("select name from sysobjects where xtype='v' and name='ForPOSImport'").Rows.Count = 0 Then
                    ERP.ExecuteNonQuery("create view ForPOSImport as
                        select ltrim(rtrim(a.OPTFLD6)) ItemID, rtrim(a.[DESC]) Descp, b.BASEPRICE SRate, a.STOCKUNIT Unit, '' ArticleNo, '' Deptt, a.FMTITEMNO, 
	                        10 TaxPer, a.AUDTDATE ItemDate, b.AUDTDATE PriceDate, b.PRICELIST, b.BASEPRICE DiscountPrice
                        from ICITEM a inner join ICPRIC b on a.ITEMNO=b.ITEMNO")
                End If
                sSql = "select * from ForPOSImport
                    where PRICELIST='" & lstPriceList.SelectedValue.ToString.Replace("'", "''") & "' "
                If dtpDate.Checked Then
                    ' Both dates are compared as yyyyMMdd numbers.
                    sSql &= " and (ItemDate>=" & Format(Me.dtpDate.Value, "yyyyMMdd") & " or PriceDate>=" & Format(Me.dtpDate.Value, "yyyyMMdd") & ")"
                End If
            End If

            dt = ERP.GetData(sSql)
            ' MF is emptied only once the back office has returned items, so a failed read keeps it.
            If chkDeleteItems.Checked And dt.Rows.Count > 0 Then mSession.ExecuteNonQuery("truncate table MF")
            pBar.Value = 0
            pBar.Maximum = dt.Rows.Count
            lblStatus.Text = "Importing data (2 of 3) ..."
            For Each dr As DataRow In dt.Rows
                Application.DoEvents()
                ' A new MasterData is made for each row, and Save gets a table holding only that
                ' one row.
                Dim MSD As New MasterData(mSession, "mf")
                Dim tmp As New DataTable
                Dim tmpDr As DataRow = Nothing
                ' An item already in MF has the fields below overwritten, and its other columns
                ' are left as they are. A missing item gets a new row keyed by itemid. If the
                ' source returns the same itemid twice, the later row overwrites the earlier one.
                tmp = mSession.GetData("select * from mf where itemid='" & dr("itemid").ToString.Replace("'", "''") & "'")
                If tmp.Rows.Count = 0 Then
                    tmpDr = tmp.NewRow
                    tmpDr("itemid") = dr("itemid").ToString
                    tmp.Rows.Add(tmpDr)
                Else
                    tmpDr = tmp.Rows(0)
                End If
                With tmpDr
                    .Item("Descp") = dr("Descp").ToString
                    .Item("SRate") = dr("SRate")
                    .Item("DiscountPrice") = dr("DiscountPrice")
                    .Item("Unit") = dr("Unit").ToString
                    .Item("ArticleNo") = dr("ArticleNo").ToString
                    .Item("Deptt") = dr("Deptt").ToString
                    .Item("FMTITEMNO") = dr("FMTITEMNO").ToString
                    .Item("TaxPer") = dr("TaxPer").ToString
                End With
                MSD.Save(tmp)
                pBar.Value += 1
            Next
            dt.Dispose()
            If chkStock.Checked Then
                lblStatus.Text = "Importing data (3 of 3) ..."
                If bo = "DorroLor" Then
                    sSql = "select a.LocID Location, a.ItemID ItemNo, b.LocName LocDesc, b.LocShort, c.Descp ItemDesc, 
                        '' PickingSeq, c.StockUnit, a.Qty, a.Amount from (
                            select LocID, ItemID, sum(qty) qty, sum(amount) amount
                            from icledg
                            group by locid, itemid
                         ) a inner join icloc b on a.locid=b.locid inner join icitemv c on a.itemid=c.itemid where qty<>0 "
                Else
                    ' Any back office other than DorroLor reads StockForPOS as it is, so its
                    ' column names must match the ones read below.
                    sSql = "select * from StockForPOS "
                End If
                dt = ERP.GetData(sSql)
                ' Stock is always replaced in full. It ignores the date and price list, and for
                ' DorroLor it keeps only nonzero quantities.
                mSession.ExecuteNonQuery("truncate table iciloc")
                Dim MSL As New MasterData(mSession, "iciloc")
                Dim tmp As New DataTable
                Dim tmpDr As DataRow = Nothing
                ' Top 0 returns an empty table with the iciloc schema. All rows are collected in
                ' it and saved in one call after the loop.
                tmp = mSession.GetData("select top 0 * from iciloc")
                pBar.Value = 0
                pBar.Maximum = dt.Rows.Count
                For Each dr As DataRow In dt.Rows
                    Application.DoEvents()
                    tmpDr = tmp.NewRow
                    With tmpDr
                        .Item("LOCATION") = dr("LOCATION").ToString
                        .Item("ITEMNO") = dr("ITEMNO").ToString
                        .Item("LOCDESC") = dr("LOCDESC").ToString
                        .Item("LOCSHORT") = dr("LOCSHORT").ToString
                        .Item("ITEMDESC") = dr("ITEMDESC").ToString
                        .Item("PICKINGSEQ") = dr("PICKINGSEQ").ToString
                        .Item("STOCKUNIT") = dr("STOCKUNIT").ToString
                        .Item("QTY") = dr("QTY").ToString
                        .Item("AMOUNT") = dr("AMOUNT").ToString
                    End With
                    tmp.Rows.Add(tmpDr)
                    pBar.Value += 1
                Next
                MSL.Save(tmp)
            End If
        Catch ex As Exception
            ' An exception stops the remaining steps. MF rows already saved stay saved, and iciloc
            ' may already be emptied.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
        ' These lines run after success or after an error, so the status always ends as "Done."
        pBar.Visible = False
        btnImport.Enabled = True
        lblStatus.Text = "Done."

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
