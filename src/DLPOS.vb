''' <summary>
''' Reads and writes the point-of-sale database through shared methods, grouped in nested classes by
''' area: item master (MF), sales, brand items, discounts and their users, and slips, plus
''' hourly-sales and stock-movement reports at the top level. Each query either builds its own
''' SqlConnection from mSession.ConnectionString or passes plain SQL to mSession.GetData. No state
''' is kept between calls, so the methods can be called in any order. The methods with their own Try
''' blocks that only read swallow failures and return the DataTable as it stands, so an error looks
''' like no rows. The Discounts and DiscountUsers writes show the error in a message box instead,
''' and the two Save methods hand a whole DataTable to MasterData.
''' </summary>
Public Class DLPOS

    Public Shared Function GetSetup() As DataTable
        Return mSession.GetData("select * from setup")
    End Function
    Public Shared Function AppSetup() As DataTable
        Return mSession.GetData("select * from appsetup")
    End Function

    Public Class MF
        Public Shared Function GetData() As DataTable
            Return mSession.GetData("select * from mf")
        End Function

        ''' <summary>
        ''' Returns the item master row or rows whose itemid equals the given text. Fill opens and
        ''' closes the connection itself, so no explicit Open is needed. If the query fails, the
        ''' empty table comes back and the disposal lines are skipped.
        ''' </summary>
        Public Shared Function GetDataByItemID(itemid As String) As DataTable
            Dim sql As String = "select * from mf where itemid=@itemid"
            Dim dt As New DataTable
            Try
                Dim cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                With da.SelectCommand
                    .Parameters.Add(New SqlClient.SqlParameter("@itemid", itemid))
                End With
                da.Fill(dt)
                da.Dispose()
                cn.Dispose()
            Catch ex As Exception

            End Try
            Return dt
        End Function
        Public Shared Function GetDataByText(desc As String) As DataTable
            Dim sql As String = "select * from mf 
                where itemid like @desc or descp like @desc or articleno like @desc or deptt like @desc 
                or fmtitemno like @desc"
            Dim dt As New DataTable
            Try
                Dim cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                With da.SelectCommand
                    .Parameters.Add(New SqlClient.SqlParameter("@desc", desc))
                End With
                da.Fill(dt)
                da.Dispose()
                cn.Dispose()
            Catch ex As Exception

            End Try
            Return dt
        End Function
        Public Shared Function GetTop100() As DataTable
            Return mSession.GetData("select top 100 * from mf")
        End Function

        ''' <summary>
        ''' Passes the edited table to a MasterData built with the session and the table name "MF".
        ''' Whatever rows and changes the table carries are what MasterData receives.
        ''' </summary>
        Public Shared Sub Save(dt As DataTable)
            Dim md As New MasterData(mSession, "MF")
            md.Save(dt)
        End Sub

    End Class
    Public Shared Function GetHourlySales(FromDate As Date, ToDate As Date) As DataTable
        Dim dt As New DataTable
        Try
            Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                ' The text given to the adapter constructor is replaced by the CommandType and
                ' CommandText set below, so only those settings take effect.
                Using da As New SqlClient.SqlDataAdapter("HourlySale", cn)
                    With da
                        .SelectCommand.CommandType = CommandType.StoredProcedure
                        .SelectCommand.CommandText = "HourlySale"
                        .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@BeginDate", FromDate))
                        .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@EndDate", ToDate))
                        .Fill(dt)
                    End With
                End Using
            End Using
        Catch ex As Exception

        End Try
        Return dt
    End Function

    Public Class Sales
        ''' <summary>
        ''' Matches docdate exactly against the given Date. A stored value with a time part other
        ''' than the one passed will not match.
        ''' </summary>
        Public Shared Function GetData(saledate As Date) As DataTable
            Dim sql As String = "select * from sales where docdate=@date"
            Dim dt As New DataTable
            Try
                Dim cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                With da.SelectCommand
                    .Parameters.Add(New SqlClient.SqlParameter("@date", saledate))
                End With
                da.Fill(dt)
                da.Dispose()
                cn.Dispose()
            Catch ex As Exception

            End Try
            Return dt
        End Function

        ''' <summary>
        ''' Joins each sale header (MSale) to its lines (DSale) on both DocId and BranchId, so one
        ''' row is returned per sold line. The LEFT joins keep a line even when its item, brand,
        ''' commission entry or sales user is missing. BETWEEN includes both end dates.
        ''' </summary>
        Public Shared Function GetSalesDetail(FromDate As Date, ToDate As Date) As DataTable
            ' SalePerson comes from the line's UserID, not the header's. mUseName repeats the
            ' header UserName. CommissionAmt is Amount × Commission / 100: a 500 line at 10
            ' percent gives 50, and with no BrandItems row the ISNULL makes it 0.
            Dim sql As String =
                "SELECT a.DocId, a.BranchId, a.DocDate, a.ModeOfPayment, a.Disc, a.CashRcvd, a.Stax, a.CardNo, a.CustName, a.UserName, a.SysDate, a.SysTime, a.TSlipNo, a.CSlipNo, a.Approval, a.DiscID, a.TillNo, a.CustID, 
                         b.UserID SalePerson, a.TimeSpent, b.ItemId, b.Qty, b.Rate, b.Amount, b.BrandID, c.Descp, c.ArticleNo, c.Deptt, c.Unit, ISNULL(d.BrandName, '') AS BrandName, ISNULL(e.Commission, 0) AS Commission, 
                         ISNULL(b.Amount * e.Commission / 100, 0) AS CommissionAmt, a.UserName AS mUseName, u.UserName AS SalePersonName
                 FROM MSale AS a INNER JOIN
                         DSale AS b ON a.DocId = b.DocId AND a.BranchId = b.BranchId LEFT OUTER JOIN
                         MF AS c ON b.ItemId = c.ItemID LEFT OUTER JOIN
                         Brands AS d ON b.BrandID = d.BrandID LEFT OUTER JOIN
                         BrandItems AS e ON b.ItemId = e.ItemID LEFT OUTER JOIN
                         Users AS u ON b.UserID = u.UserID
                WHERE        (a.DocDate BETWEEN @fromdate AND @todate)"
            Dim dt As New DataTable
            Try
                Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                    ' As in the other methods, the "Sales" constructor text is overwritten by the
                    ' CommandText assignment, so it has no effect on the query.
                    Using da As New SqlClient.SqlDataAdapter("Sales", cn)
                        With da
                            .SelectCommand.CommandType = CommandType.Text
                            .SelectCommand.CommandText = sql
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@fromdate", FromDate))
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@todate", ToDate))
                            .Fill(dt)
                        End With
                    End Using
                End Using
            Catch ex As Exception

            End Try
            Return dt
        End Function
        ''' <summary>
        ''' Reads the daywisesale source for the inclusive docdate range. Its columns come back as
        ''' defined there.
        ''' </summary>
        Public Shared Function GetDateWiseSalesDetail(FromDate As Date, ToDate As Date) As DataTable
            Dim sql As String =
                "select * from daywisesale
                where docdate between @fromdate and @todate"
            Dim dt As New DataTable
            Try
                Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                    Using da As New SqlClient.SqlDataAdapter("Sales", cn)
                        With da
                            .SelectCommand.CommandType = CommandType.Text
                            .SelectCommand.CommandText = sql
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@fromdate", FromDate))
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@todate", ToDate))
                            .Fill(dt)
                        End With
                    End Using
                End Using
            Catch ex As Exception

            End Try
            Return dt
        End Function

        ''' <summary>
        ''' Filters on DocId only, so lines with that DocId from every branch are returned together.
        ''' </summary>
        Public Shared Function GetSalesByDocID(DocID As Integer) As DataTable
            ' CSlips is a correlated subquery that sums AdjustedDetail for the line's header. The
            ' same total repeats on every line of the document, and it is NULL when there are no
            ' adjustments. Item details come from MFV through a LEFT join.
            Dim sql As String =
                "SELECT MSale.DocId, MSale.BranchId, MSale.DocDate, MSale.ModeOfPayment, MSale.Disc, MSale.CashRcvd, 
	            MSale.Stax, MSale.CardNo, MSale.CustName, MSale.UserName, MSale.SysDate, MSale.SysTime, 
	            MSale.TSlipNo, MSale.CSlipNo, MSale.Approval, MSale.DiscID, MSale.TillNo, MSale.CustID, 
	            MSale.SalePerson, MSale.TimeSpent, DSale.ItemId, MF.Descp, DSale.Qty, DSale.Rate, DSale.Amount, 
	            DSale.Discount, DSale.NetAmount, CSlips = (select sum(amount) from AdjustedDetail 
	                where docid=msale.docid and branchid=msale.branchid), mf.BrandName Brand, dsale.BrandID
                FROM MSale INNER JOIN DSale ON MSale.DocId = DSale.DocId AND MSale.BranchId = DSale.BranchId 
	                LEFT OUTER JOIN MFV MF ON DSale.ItemId = MF.ItemID
                where msale.DocId=@docid"
            Dim dt As New DataTable
            Try
                Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                    Using da As New SqlClient.SqlDataAdapter("Sales", cn)
                        With da
                            .SelectCommand.CommandType = CommandType.Text
                            .SelectCommand.CommandText = sql
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@docid", DocID))
                            .Fill(dt)
                        End With
                    End Using
                End Using
            Catch ex As Exception

            End Try
            Return dt
        End Function
        ''' <summary>
        ''' Groups sale0 by docdate and keeps the 15 latest dates on or before the given date,
        ''' newest first. Only days that have sales appear, so gaps in the calendar are skipped.
        ''' Fewer than 15 rows come back when fewer such days exist.
        ''' </summary>
        Public Shared Function GetSalesLast15(DocDate As Date) As DataTable
            Dim sql As String =
                "select top 15 docdate, sum(qty) as TQty, sum(amount) as TAmt 
                from sale0 where docdate<=@date group by docdate order by docdate desc"
            Dim dt As New DataTable
            Try
                Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                    Using da As New SqlClient.SqlDataAdapter("Sales", cn)
                        With da
                            .SelectCommand.CommandType = CommandType.Text
                            .SelectCommand.CommandText = sql
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@date", DocDate))
                            .Fill(dt)
                        End With
                    End Using
                End Using
            Catch ex As Exception

            End Try
            Return dt
        End Function
        ''' <summary>
        ''' Calls the dbo.SaleSum1 stored procedure with the range. The shape of the result is set
        ''' entirely by that procedure.
        ''' </summary>
        Public Shared Function SalesSum1(FromDate As Date, ToDate As Date) As DataTable
            Dim dt As New DataTable
            Try
                Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                    Using da As New SqlClient.SqlDataAdapter("SaleSum1", cn)
                        With da
                            .SelectCommand.CommandType = CommandType.StoredProcedure
                            .SelectCommand.CommandText = "dbo.SaleSum1"
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@BeginDate", FromDate))
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@EndDate", ToDate))
                            .Fill(dt)
                        End With
                    End Using
                End Using
            Catch ex As Exception

            End Try
            Return dt
        End Function

        ''' <summary>
        ''' Returns the header for one DocId with totals from two pre-aggregated subqueries. adjAmt
        ''' is the AdjustedDetail sum, or 0 when there is none. totalAmt and TaxAmt are sums over
        ''' DSale, and NAmt is their difference: 1170 total with 170 tax gives 1000. The join to the
        ''' DSale totals is an INNER join, so a header with no lines returns no row.
        ''' </summary>
        Public Shared Function MSalesV(DocID As Integer) As DataTable
            Dim sql As String =
                "select a.*, isnull(b.amt,0) as adjAmt, isnull(c.amt,0) totalAmt,
                isnull(c.taxamt,0) TaxAmt, isnull(c.amt,0)-isnull(c.taxamt,0) NAmt				
                from msale a left outer join (select docid, branchid, sum(amount) amt from AdjustedDetail where docid=@docid group by docid,branchid) b 
	                on a.DocId=b.DocId and a.BranchId=b.BranchId
                inner join (select docid, branchid, sum(amount) amt, sum(taxamt) taxamt				       
			        from dsale where docid=@docid group by docid,branchid) c
	                on a.DocId=c.DocId and a.BranchId=c.BranchId
                where a.docid=@docid"
            Dim dt As New DataTable
            Try
                Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                    Using da As New SqlClient.SqlDataAdapter("Sales", cn)
                        With da
                            .SelectCommand.CommandType = CommandType.Text
                            .SelectCommand.CommandText = sql
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@docid", DocID))
                            .Fill(dt)
                        End With
                    End Using
                End Using
            Catch ex As Exception

            End Try
            Return dt
        End Function
        ''' <summary>
        ''' Returns each line of a document with its item description and brand from MFV. When the
        ''' line carries tax, the tax-inclusive rate and net amount are reduced to pre-tax values by
        ''' dividing by (100+TaxPer) and multiplying by 100, rounded to whole units. For example, a
        ''' rate of 1170 at TaxPer 17 gives 1170/117×100 = 1000. Untaxed lines keep their values
        ''' unchanged.
        ''' </summary>
        Public Shared Function DSalesV(DocID As Integer) As DataTable
            Dim sql As String =
                "select a.*, b.Descp, b.BrandName,
	                case when a.TaxAmt<>0 then round(rate/(100+a.TaxPer)*100,0) else rate end NRate,
	                case when a.TaxAmt<>0 then round(netamount/(100+a.TaxPer)*100,0) else netamount end NAmt,
	                TaxAmt NTax
                from dsale a left outer join mfv b on a.ItemId=b.ItemID
		        where a.docid=@docid"
            Dim dt As New DataTable
            Try
                Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                    Using da As New SqlClient.SqlDataAdapter("Sales", cn)
                        With da
                            .SelectCommand.CommandType = CommandType.Text
                            .SelectCommand.CommandText = sql
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@docid", DocID))
                            .Fill(dt)
                        End With
                    End Using
                End Using
            Catch ex As Exception

            End Try
            Return dt
        End Function
        ''' <summary>
        ''' Runs the same per-line calculation as DSalesV, then merges lines of the same item at the
        ''' same rate, tax rate and user into one row. Two lines of one item at rate 100 with Qty 1
        ''' and 2 become one row with Qty 3 and summed amounts. The id is the largest merged id,
        ''' NRate is averaged, CostRate is always 0, and "order by 1" sorts by that id.
        ''' </summary>
        Public Shared Function DSalesV3(DocID As Integer) As DataTable
            Dim sql As String =
                "select max(id) id, DocId, BranchId, ItemId, sum(qty) Qty, Rate, sum(amount) Amount,
	            sum(Discount) Discount, sum(netamount) NetAmount, 0 CostRate, UserID, BranchID, TaxPer, sum(TaxAmt) TaxAmt,
	            Descp, BrandName, avg(NRate) NRate, sum(NAmt) NAmt, sum(NTax) NTax
                from (
	                select a.*, b.Descp, b.BrandName,
	                    case when a.TaxAmt<>0 then round(rate/(100+a.TaxPer)*100,0) else rate end NRate,
	                    case when a.TaxAmt<>0 then round(netamount/(100+a.TaxPer)*100,0) else netamount end NAmt,
	                    TaxAmt NTax
                    from dsale a left outer join mfv b on a.ItemId=b.ItemID
	                where a.docid=@docid
                ) a group by DocId, BranchId, ItemId, Rate, UserID, BranchID, TaxPer, Descp, BrandName
                order by 1"
            Dim dt As New DataTable
            Try
                Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                    Using da As New SqlClient.SqlDataAdapter("Sales", cn)
                        With da
                            .SelectCommand.CommandType = CommandType.Text
                            .SelectCommand.CommandText = sql
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@docid", DocID))
                            .Fill(dt)
                        End With
                    End Using
                End Using
            Catch ex As Exception

            End Try
            Return dt
        End Function
        ''' <summary>
        ''' Works like DSalesV3, except that the line's remarks are appended to the description.
        ''' Since Descp is part of the GROUP BY, lines of one item with different remarks stay
        ''' separate rows.
        ''' </summary>
        Public Shared Function DSalesV4(DocID As Integer) As DataTable
            Dim sql As String =
                "select max(id) id, DocId, BranchId, ItemId, sum(qty) Qty, Rate, sum(amount) Amount,
	            sum(Discount) Discount, sum(netamount) NetAmount, 0 CostRate, UserID, BranchID, TaxPer, sum(TaxAmt) TaxAmt,
	            Descp, BrandName, avg(NRate) NRate, sum(NAmt) NAmt, sum(NTax) NTax
                from (
	                select a.*, b.Descp + ' ' + isnull(a.remarks,'') Descp, b.BrandName,
	                    case when a.TaxAmt<>0 then round(rate/(100+a.TaxPer)*100,0) else rate end NRate,
	                    case when a.TaxAmt<>0 then round(netamount/(100+a.TaxPer)*100,0) else netamount end NAmt,
	                    TaxAmt NTax
                    from dsale a left outer join mfv b on a.ItemId=b.ItemID
	                where a.docid=@docid
                ) a group by DocId, BranchId, ItemId, Rate, UserID, BranchID, TaxPer, Descp, BrandName
                order by 1"
            Dim dt As New DataTable
            Try
                Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                    Using da As New SqlClient.SqlDataAdapter("Sales", cn)
                        With da
                            .SelectCommand.CommandType = CommandType.Text
                            .SelectCommand.CommandText = sql
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@docid", DocID))
                            .Fill(dt)
                        End With
                    End Using
                End Using
            Catch ex As Exception

            End Try
            Return dt
        End Function
        ''' <summary>
        ''' Lists documents in the date range that have a non-empty FBR_InvoiceNo, with summed
        ''' NetAmount and tax per document. disctax is the tax share inside the header discount: a
        ''' discount of 234 at Stax 17 gives 234 − round(234/117×100) = 234 − 200 = 34.
        ''' </summary>
        Public Shared Function FBRTaxDetail(fromdate As Date, todate As Date) As DataTable
            Dim sql As String =
                "select a.DocId, a.DocDate, a.Stax, a.FBR_InvoiceNo,
		            sum(NetAmount) totalAmt,
                    sum(c.taxamt) NAmt, a.disc, 
					a.disc-round(a.disc/(100+a.Stax)*100,0) disctax
              from msale a inner join dsale c
	                    on a.DocId=c.DocId and a.BranchId=c.BranchId
              where docdate between @fromdate and @todate
              and isnull(FBR_InvoiceNo,'')<>''
              group by a.DocId, a.DocDate, a.Stax, a.FBR_InvoiceNo, a.Disc"
            Dim dt As New DataTable
            Try
                Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                    Using da As New SqlClient.SqlDataAdapter("DTax", cn)
                        With da
                            .SelectCommand.CommandType = CommandType.Text
                            .SelectCommand.CommandText = sql
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@fromdate", fromdate))
                            .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@todate", todate))
                            .Fill(dt)
                        End With
                    End Using
                End Using
            Catch ex As Exception

            End Try
            Return dt
        End Function
    End Class
    Public Class BrandItems
        Public Shared Function GetData() As DataTable
            Return mSession.GetData("select * from branditems")
        End Function

        ''' <summary>
        ''' Same pattern as MF.Save, but with the table name "BrandItems".
        ''' </summary>
        Public Shared Sub Save(dt As DataTable)
            Dim md As New MasterData(mSession, "BrandItems")
            md.Save(dt)
        End Sub
    End Class
    Public Class DiscountUsers
        Public Shared Function GetData() As DataTable
            Return mSession.GetData("select * from DiscountUsers")
        End Function
        ''' <summary>
        ''' Like the other discount writes, this shows its error to the user.
        ''' </summary>
        Public Shared Sub Insert(DiscountID As Integer, UserID As String)
            ' The adapter is only a holder for the command. Its SelectCommand is run directly as
            ' an INSERT.
            Dim sql As String =
                "INSERT INTO DiscountUsers (DiscountID, UserID) VALUES (@DiscountID, @UserID);"
            Try
                Dim cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                With da.SelectCommand
                    .Parameters.Add(New SqlClient.SqlParameter("@DiscountID", DiscountID))
                    .Parameters.Add(New SqlClient.SqlParameter("@UserID", UserID))
                End With
                ' The connection must be opened here because ExecuteNonQuery, unlike Fill, does
                ' not open it.
                cn.Open()
                da.SelectCommand.ExecuteNonQuery()
                da.Dispose()
                cn.Dispose()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub
        ''' <summary>
        ''' Removes only the row that matches both DiscountID and UserID. When nothing matches, no
        ''' row is changed and no error is raised.
        ''' </summary>
        Public Shared Sub Delete(DiscountID As Integer, UserID As String)
            Dim sql As String = "DELETE FROM DiscountUsers WHERE [DiscountID]=@DiscountID and UserID=@UserID"
            Try
                Dim cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                With da.SelectCommand
                    .Parameters.Add(New SqlClient.SqlParameter("@DiscountID", DiscountID))
                    .Parameters.Add(New SqlClient.SqlParameter("@UserID", UserID))
                End With
                cn.Open()
                da.SelectCommand.ExecuteNonQuery()
                da.Dispose()
                cn.Dispose()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub
    End Class
    Public Class Discounts
        Public Shared Function GetData() As DataTable
            Return mSession.GetData("select * from discounts")
        End Function
        ''' <summary>
        ''' Inserts one discount with its percentage, fixed amount and validity dates. A failure,
        ''' such as a duplicate key, is shown in a message box and not passed on to the caller.
        ''' </summary>
        Public Shared Sub Insert(DiscountID As Integer, Discount As String, Per As Single, Amount As Single, BeginDate As Date, EndDate As Date)
            Dim sql As String =
                "INSERT INTO [discounts] ([DiscountID], [Discount], [Per], [Amount], [BeginDate], [EndDate]) 
                VALUES (@DiscountID, @Discount, @Per, @Amount, @BeginDate, @EndDate);"
            Try
                Dim cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                With da.SelectCommand
                    .Parameters.Add(New SqlClient.SqlParameter("@DiscountID", DiscountID))
                    .Parameters.Add(New SqlClient.SqlParameter("@Discount", Discount))
                    .Parameters.Add(New SqlClient.SqlParameter("@Per", Per))
                    .Parameters.Add(New SqlClient.SqlParameter("@Amount", Amount))
                    .Parameters.Add(New SqlClient.SqlParameter("@BeginDate", BeginDate))
                    .Parameters.Add(New SqlClient.SqlParameter("@EndDate", EndDate))
                End With
                cn.Open()
                da.SelectCommand.ExecuteNonQuery()
                da.Dispose()
                cn.Dispose()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub
        ''' <summary>
        ''' Deletes the discounts row for the given ID. When no row matches, nothing happens.
        ''' </summary>
        Public Shared Sub Delete(DiscountID As Integer)
            Dim sql As String = "DELETE FROM [discounts] WHERE [DiscountID]=@DiscountID"
            Try
                Dim cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                Dim da As New SqlClient.SqlDataAdapter(sql, cn)
                With da.SelectCommand
                    .Parameters.Add(New SqlClient.SqlParameter("@DiscountID", DiscountID))
                End With
                cn.Open()
                da.SelectCommand.ExecuteNonQuery()
                da.Dispose()
                cn.Dispose()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Sub
    End Class
    Public Class Slips
        Public Shared Function GetDataByID(SlipNo As Integer) As Object
            ' The slip number is joined into the SQL text rather than passed as a parameter.
            ' Because it is an Integer, CStr yields only digits and an optional minus sign.
            Return mSession.GetData("select * from slips where slipno=" & CStr(SlipNo))
        End Function

    End Class

    ''' <summary>
    ''' A movement is returned only when its docid falls in the docid range and its date falls in
    ''' the date range. The INNER joins drop rows whose item, movement type or from-location is
    ''' missing. The LEFT join allows an empty ToLocName.
    ''' </summary>
    Public Shared Function StockMove(fromdocid As Integer, todocid As Integer, fromdate As Date, todate As Date) As DataTable
        ' Header columns come from a.*, and detail Remarks is renamed Remarks1 so it does not
        ' collide with a header column of the same name.
        Dim sql As String =
            "select a.*, c.Descp MvtDesc, c.StockEffect, b.ItemCode, d.Descp, b.Qty, 
                	b.Rate, b.Amount, e.LocName FromLocName, f.LocName ToLocName, b.Reference, b.Remarks Remarks1
            from ReturnMaster a inner join ReturnDetail b on a.DocId=b.DocId
	            inner join mf d on b.ItemCode=d.ItemID
	            inner join MovementTypes c on a.MvtId=c.Id
	            inner join Locations e on a.FromLoc=e.locid
	            left outer join Locations f on a.ToLoc=f.locid
            where a.docid between @fromdocid and @todocid and [date] between @fromdate and @todate"
        Dim dt As New DataTable
        Try
            Using cn As New SqlClient.SqlConnection(mSession.ConnectionString)
                Using da As New SqlClient.SqlDataAdapter("Sales", cn)
                    With da
                        .SelectCommand.CommandType = CommandType.Text
                        .SelectCommand.CommandText = sql
                        .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@fromdocid", fromdocid))
                        .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@todocid", todocid))
                        .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@fromdate", fromdate))
                        .SelectCommand.Parameters.Add(New SqlClient.SqlParameter("@todate", todate))
                        .Fill(dt)
                    End With
                End Using
            End Using
        Catch ex As Exception

        End Try
        Return dt
    End Function

End Class
