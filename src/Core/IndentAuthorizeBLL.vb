Imports Npgsql

Namespace Cylaza.Sysatro.CAS.Core

    ''' <summary>
    ''' Each method opens its own connection through Db; only saveindentauthorizeNew keeps one
    ''' connection and transaction for all of its statements, which it passes to Run.
    ''' </summary>
    Public Class IndentAuthorizeBLL

        ''' <summary>The store's indents dated fromDate..toDate, of one medicine type unless it is "".
        ''' consumptionDays is not used here (the page asks consumptiondays for it).</summary>
        Public Function AuthorizeloadNew(ByVal store As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal consumptionDays As String, ByVal medicineType As String) As DataTable
            ' Inner joins drop any indent whose org unit, user or medicine type row is missing,
            ' while the left join keeps indents with no matching authority (DAC_DESC is then
            ' NULL). BETWEEN includes both dates, and a Nothing medicine type becomes "", which
            ' matches every type.
            Return Db.Query("SELECT h.INC_SLNO AS ""INC_SLNO"", h.IN_NO AS ""IN_NO"", h.IND_DATE AS ""IND_DATE"", " &
                            "h.OU_CODE AS ""OU_CODE"", o.OUC_DESC AS ""OUC_DESC"", h.INN_ORDERFORDAY AS ""INN_ORDERFORDAY"", " &
                            "h.INC_MARK AS ""INC_MARK"", u.USC_NAME AS ""Username"", m.MTC_DESC AS ""meditype"", " &
                            "h.INC_REREQUEST AS ""INC_REREQUEST"", h.INC_REMARK AS ""INC_REMARK"", a.DAC_DESC AS ""DAC_DESC"", " &
                            "h.US_CODE AS ""US_CODE"", h.PO_NO AS ""PO_NO"" FROM indent h " &
                            "JOIN org_unit o ON o.OU_CODE = h.OU_CODE JOIN users u ON u.US_CODE = h.US_CODE " &
                            "JOIN medicine_type m ON m.MT_CODE = h.MT_CODE LEFT JOIN authority a ON a.DA_CODE = h.DA_CODE " &
                            "WHERE h.ST_CODE = @p0 AND h.IND_DATE BETWEEN @p1::date AND @p2::date AND (@p3 = '' OR h.MT_CODE = @p3) " &
                            "ORDER BY h.IND_DATE, h.INC_SLNO", store, fromDate, toDate, If(medicineType, ""))
        End Function

        ''' <summary>Each item's quantity issued by the store in the last days days (today counts as one).</summary>
        Public Function consumptiondays(ByVal store As String, ByVal days As String) As DataTable
            ' A days value that does not parse leaves n at 0, so the window below is empty and no
            ' rows come back.
            Dim n As Integer
            Integer.TryParse(days, n)
            ' For days "7", the rows dated CURRENT_DATE - 6 through CURRENT_DATE are summed: seven
            ' days, today included.
            Return Db.Query("SELECT IT_CODE AS ""IT_CODE"", SUM(SIN_QTY) AS ""SIN_QTY"" FROM store_issue " &
                            "WHERE ST_CODE = @p0 AND SID_DATE > CURRENT_DATE - @p1 AND SID_DATE <= CURRENT_DATE " &
                            "GROUP BY IT_CODE ORDER BY IT_CODE", store, n)
        End Function

        ''' <summary>The indent's lines, in the columns that the page's lines grid uses; no rows when incslno is "".</summary>
        Public Function GetIndentPreparationDetailsForAuth(ByVal incslno As String, ByVal mark As String, ByVal unused As String) As DataTable
            ' VSl and Sl carry the same line number, ordered by ITN_SLNO. countnos repeats the
            ' indent's total line count on every row. Missing stock rows read as 0, and Value is
            ' quantity times rate (10 at 2.5 gives 25). Saved = 1 and Removed = 0 mark every
            ' loaded line as stored, which is what the save's branches expect back.
            Return Db.Query("SELECT row_number() OVER w AS ""VSl"", row_number() OVER w AS ""Sl"", i.ITC_DESC AS ""Item"", " &
                            "l.IT_CODE AS ""Itemcode"", COALESCE(ss.STN_QTY, 0) AS ""store_stk"", COALESCE(us.OUN_QTY, 0) AS ""Loc_stock"", " &
                            "l.SU_CODE AS ""supcode"", l.INN_QTY AS ""Quantity"", h.IND_DATE AS ""Date"", i.UNIT AS ""Unit"", " &
                            "s.SUC_DESC AS ""Supplier"", 1 AS ""Saved"", 0 AS ""Removed"", l.ITN_SLNO AS ""ITN_SLNO"", " &
                            "i.CMC_DESC AS ""CMC_DESC"", i.MFC_DESC AS ""MFC_DESC"", l.DOC_NAME AS ""DOC_NAME"", " &
                            "l.INN_QTY * l.INN_RATE AS ""Value"", l.INN_SALEQTY AS ""saleqty"", l.INN_FREE AS ""Free_qty"", " &
                            "i.ITN_STRIP AS ""ITN_STRIP"", l.INN_RATE AS ""Itn_Prate"", l.DO_CODE AS ""DO_CODE"", " &
                            "h.INC_SLNO AS ""INC_SLNO"", count(*) OVER () AS ""countnos"", h.INC_MARK AS ""INC_MARK"", h.IN_NO AS ""IN_NO"" " &
                            "FROM indent h JOIN indent_line l ON l.INC_SLNO = h.INC_SLNO JOIN item i ON i.IT_CODE = l.IT_CODE " &
                            "LEFT JOIN supplier s ON s.SU_CODE = l.SU_CODE " &
                            "LEFT JOIN store_stock ss ON ss.ST_CODE = h.ST_CODE AND ss.IT_CODE = l.IT_CODE " &
                            "LEFT JOIN unit_stock us ON us.OU_CODE = h.OU_CODE AND us.IT_CODE = l.IT_CODE " &
                            "WHERE h.INC_SLNO = @p0 WINDOW w AS (ORDER BY l.ITN_SLNO) ORDER BY l.ITN_SLNO", If(incslno, ""))
        End Function

        ''' <summary>
        ''' In one transaction, authorises each indent and applies its lines: Removed ones are deleted
        ''' (those never saved are skipped), unsaved ones added, the others updated. False, with
        ''' nothing stored, when anything fails (an unknown indent or code, a number that is not one).
        ''' </summary>
        Public Function saveindentauthorizeNew(ByVal list As List(Of IndentAuthorizeDto)) As Boolean
            ' Every statement of the save runs on this one connection and transaction, so either
            ' all indents are stored or none are.
            Using conn As NpgsqlConnection = Db.Open(), tx As NpgsqlTransaction = conn.BeginTransaction()
                Try
                    For Each dto In list
                        ' The header update must hit exactly one row, so an unknown incslno makes
                        ' Run throw before any of that indent's lines are touched.
                        Run(conn, tx, "UPDATE indent SET INC_MARK = 'Y', DA_CODE = @p1, INC_AUTHUSCODE = @p2, IND_AUTHDATE = now(), " &
                            "INC_MACHINE = @p3, INC_OSUSER = @p4 WHERE INC_SLNO = @p0", dto.incslno, dto.dacode, dto.uscode, dto.apcmachine, dto.apcosuser)
                        For Each d In dto.LisDetial
                            ' A blank supplier is stored as NULL; any other value is trimmed
                            ' first.
                            Dim su As String = If(String.IsNullOrWhiteSpace(d.sucode), Nothing, d.sucode.Trim())
                            If d.Removed Then
                                ' A line that was never saved has no row to delete, so it is
                                ' skipped; deleting it anyway would touch zero rows and fail the
                                ' whole save. A saved line with an empty itnslno becomes 0,
                                ' matches no row and fails the save.
                                If d.Saved Then Run(conn, tx, "DELETE FROM indent_line WHERE INC_SLNO = @p0 AND ITN_SLNO = @p1", dto.incslno, CInt(Db.Num(d.itnslno)))
                            ElseIf Not d.Saved Then
                                Run(conn, tx, "INSERT INTO indent_line (INC_SLNO, ITN_SLNO, IT_CODE, SU_CODE, INN_QTY, INN_FREE, INN_SALEQTY, INN_RATE) " &
                                    "SELECT @p0, COALESCE(MAX(ITN_SLNO), 0) + 1, @p1, @p2, @p3, @p4, @p5, @p6 FROM indent_line WHERE INC_SLNO = @p0",
                                    dto.incslno, d.itcode, su, Db.Num(d.INN_QTY), Db.Num(d.INN_FREE), Db.Num(d.INN_SALEQTY), Db.Num(d.INN_RATE))
                            Else
                                Run(conn, tx, "UPDATE indent_line SET INN_QTY = @p2, INN_FREE = @p3, INN_SALEQTY = @p4, INN_RATE = @p5, SU_CODE = @p6 " &
                                    "WHERE INC_SLNO = @p0 AND ITN_SLNO = @p1", dto.incslno, CInt(Db.Num(d.itnslno)),
                                    Db.Num(d.INN_QTY), Db.Num(d.INN_FREE), Db.Num(d.INN_SALEQTY), Db.Num(d.INN_RATE), su)
                            End If
                        Next
                    Next
                    ' The commit happens only after every indent and line has succeeded.
                    tx.Commit()
                    Return True
                Catch
                    ' This catch takes any failure: a row count other than one from Run, a
                    ' FormatException from Db.Num, or a database error. It undoes everything done
                    ' so far.
                    tx.Rollback()
                    Return False
                End Try
            End Using
        End Function

        ''' <summary>Authorities whose name contains the prefix (those starting with it first).</summary>
        Public Function GetAuthorities(ByVal prefix As String) As DataTable
            ' The first ORDER BY term is false for names that start with the prefix, and false
            ' sorts first. For "cen", "Central Store" therefore comes before "Regional Central".
            ' An empty prefix returns every authority.
            Return Db.Query("SELECT DA_CODE AS ""DA_CODE"", DAC_DESC AS ""DAC_DESC"" FROM authority " &
                            "WHERE DAC_DESC ILIKE '%' || @p0 || '%' ORDER BY DAC_DESC NOT ILIKE @p0 || '%', DAC_DESC", If(prefix, ""))
        End Function

        ''' <summary>Runs one statement of the save; it must touch exactly one row, or the save fails.</summary>
        Private Sub Run(ByVal conn As NpgsqlConnection, ByVal tx As NpgsqlTransaction, ByVal sql As String, ByVal ParamArray values() As Object)
            ' ExecuteNonQuery returns the number of rows affected. Any count other than one
            ' throws, and the save's catch turns that into a rollback.
            If Db.Command(conn, tx, sql, values).ExecuteNonQuery() <> 1 Then Throw New InvalidOperationException("Not saved: " & sql)
        End Sub

    End Class

End Namespace
