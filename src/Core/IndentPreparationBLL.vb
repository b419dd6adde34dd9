Namespace Cylaza.Sysatro.CAS.Core

    Public Class IndentPreparationBLL

        Public Function GetMedicineType() As DataTable
            ' Each alias is double-quoted so PostgreSQL keeps the upper-case column names the
            ' callers read. Rows are sorted by description, not code, so the seed's types come
            ' back as MT2, MT3, MT1.
            Return Db.Query("SELECT MT_CODE AS ""MT_CODE"", MTC_DESC AS ""MTC_DESC"" FROM medicine_type ORDER BY MTC_DESC")
        End Function

        ''' <summary>The supplier's offer on the item in the hospital (buy ITN_QTY, ITN_FREE free); no row when none.</summary>
        Public Function GetOfrDetlsForSale(ByVal hocode As String, ByVal itcode As String, ByVal supplier As String) As DataTable
            ' The inner join to item supplies the strip size, so an offer whose item row is
            ' missing also gives no row. ITN_ACTPRATE can be NULL, as the seed's IT003 offer from
            ' SU2 shows. The three arguments bind to @p0, @p1 and @p2 in order.
            Return Db.Query("SELECT o.ITN_QTY AS ""ITN_QTY"", o.ITN_FREE AS ""ITN_FREE"", i.ITN_STRIP AS ""ITN_STRIP"", " &
                            "o.ITN_ACTPRATE AS ""ITN_ACTPRATE"" FROM item_offer o JOIN item i ON i.IT_CODE = o.IT_CODE " &
                            "WHERE o.HO_CODE = @p0 AND o.IT_CODE = @p1 AND o.SU_CODE = @p2", hocode, itcode, supplier)
        End Function

        ''' <summary>Items whose name contains the prefix (those starting with it first), with their stock
        ''' in the store and in the unit that raised indent incslno (0 when none).</summary>
        Public Function GetItemsForLookup(ByVal prefix As String, ByVal store As String, ByVal incslno As String) As DataTable
            ' The left joins keep items that have no stock rows, and COALESCE turns the missing
            ' quantities into 0. If the indent number matches no indent, the subquery yields NULL
            ' and every Loc_stock is 0. A Nothing prefix becomes "", so every item matches. NOT
            ' ILIKE is false for names that start with the prefix, and false sorts before true, so
            ' those names come first.
            Return Db.Query("SELECT i.IT_CODE AS ""IT_CODE"", i.ITC_DESC AS ""ITC_DESC"", i.CMC_DESC AS ""CMC_DESC"", " &
                            "i.MFC_DESC AS ""MFC_DESC"", i.UNIT AS ""UNIT"", i.ITN_STRIP AS ""ITN_STRIP"", " &
                            "COALESCE(ss.STN_QTY, 0) AS ""store_stk"", COALESCE(us.OUN_QTY, 0) AS ""Loc_stock"" FROM item i " &
                            "LEFT JOIN store_stock ss ON ss.IT_CODE = i.IT_CODE AND ss.ST_CODE = @p1 " &
                            "LEFT JOIN unit_stock us ON us.IT_CODE = i.IT_CODE " &
                            "AND us.OU_CODE = (SELECT OU_CODE FROM indent WHERE INC_SLNO = @p2) " &
                            "WHERE i.ITC_DESC ILIKE '%' || @p0 || '%' ORDER BY i.ITC_DESC NOT ILIKE @p0 || '%', i.ITC_DESC",
                            If(prefix, ""), store, incslno)
        End Function

        ''' <summary>
        ''' Same contains-match and starts-with-first ordering as the item lookup; a Nothing prefix
        ''' lists every supplier.
        ''' </summary>
        Public Function GetSuppliers(ByVal prefix As String) As DataTable
            Return Db.Query("SELECT SU_CODE AS ""SU_CODE"", SUC_DESC AS ""SUC_DESC"" FROM supplier " &
                            "WHERE SUC_DESC ILIKE '%' || @p0 || '%' ORDER BY SUC_DESC NOT ILIKE @p0 || '%', SUC_DESC", If(prefix, ""))
        End Function

    End Class

End Namespace
