''' <summary>The BLL's reads, on the seed data of db/seed.sql.</summary>
Public Class DataTests

    ''' <summary>
    ''' Every test runs on a signed-in session, because some BLL reads take the hospital from it.
    ''' </summary>
    Public Sub New()
        SignInSession()
    End Sub

    ''' <summary>
    ''' Fixed when each test instance is built; a range from yesterday to today picks up the seed
    ''' indents dated relative to the current day.
    ''' </summary>
    Private ReadOnly Yesterday As Date = Date.Today.AddDays(-1)

    <Fact>
    Public Sub Settings_are_the_session_hospitals_decimals()
        ' Rows(0) throws if the session hospital has no row, so this also checks that HO1 exists.
        Dim row As DataRow = New PharmacyStoreBLL().GetInventorySettingsForHospital().Rows(0)
        Assert.Equal(2, CInt(row("HON_DECIMAL")))
        Assert.Equal(3, CInt(row("HON_INVENTORYDECIMAL")))
    End Sub

    <Fact>
    Public Sub Medicine_types_by_name()
        Dim dt As DataTable = New IndentPreparationBLL().GetMedicineType()
        ' Sorting is by MTC_DESC, so the codes come out as MT2, MT3, MT1 rather than in code
        ' order.
        Assert.Equal({"MT2", "MT3", "MT1"}, Column(dt, "MT_CODE"))
        Assert.Equal({"Injections", "Syrups", "Tablets"}, Column(dt, "MTC_DESC"))
    End Sub

    <Fact>
    Public Sub Offer_of_a_supplier_on_an_item_or_none()
        Dim bll As New IndentPreparationBLL
        Dim row As DataRow = bll.GetOfrDetlsForSale("HO1", "IT001", "SU2").Rows(0)
        ' Offer: buy 10, get 2 free, in strips of 10, at a purchase rate of 1.60.
        Assert.Equal({10, 2, 10}, {CInt(row("ITN_QTY")), CInt(row("ITN_FREE")), CInt(row("ITN_STRIP"))})
        Assert.Equal(1.6D, CDec(row("ITN_ACTPRATE")))
        ' An offer with no rate still returns a row, with a DBNull rate; an item with no offer
        ' returns no rows.
        Assert.True(IsDBNull(bll.GetOfrDetlsForSale("HO1", "IT003", "SU2").Rows(0)("ITN_ACTPRATE")))
        Assert.Equal(0, bll.GetOfrDetlsForSale("HO1", "IT005", "SU1").Rows.Count)
    End Sub

    <Fact>
    Public Sub Indents_of_the_store_for_dates_and_medicine_type()
        Dim bll As New IndentAuthorizeBLL
        Dim dt As DataTable = bll.AuthorizeloadNew("ST1", Yesterday, Date.Today, "1", "")
        ' Pins the columns and their order, since the page binds these names.
        Assert.Equal({"INC_SLNO", "IN_NO", "IND_DATE", "OU_CODE", "OUC_DESC", "INN_ORDERFORDAY", "INC_MARK", "Username",
                      "meditype", "INC_REREQUEST", "INC_REMARK", "DAC_DESC", "US_CODE", "PO_NO"}, Names(dt))
        ' The two indents marked Y come before the two marked N.
        Assert.Equal({"101", "103", "102", "104"}, Column(dt, "INC_SLNO"))
        Assert.Equal({"Y", "Y", "N", "N"}, Column(dt, "INC_MARK"))
        Assert.Equal({"Medical Superintendent", "Chief Pharmacist", "", ""}, Column(dt, "DAC_DESC"))
        Assert.Equal({"", "PO/501", "", ""}, Column(dt, "PO_NO"))
        Dim r As DataRow = dt.Rows(2)
        Assert.Equal({"IND/102", "OU2", "Intensive Care Unit", "Ward Nurse", "Injections", "Y", "US2"},
                     {r("IN_NO"), r("OU_CODE"), r("OUC_DESC"), r("Username"), r("meditype"), r("INC_REREQUEST"), r("US_CODE")})
        Assert.Equal(Date.Today, CDate(r("IND_DATE")))
        ' The medicine-type filter MT2 keeps only indent 102 out of the same date range.
        Assert.Equal({"102"}, Column(bll.AuthorizeloadNew("ST1", Yesterday, Date.Today, "1", "MT2"), "INC_SLNO"))
        ' A range ending two days ago returns only the older indent 105.
        Assert.Equal({"105"}, Column(bll.AuthorizeloadNew("ST1", Date.Today.AddDays(-7), Date.Today.AddDays(-2), "1", ""), "INC_SLNO"))
    End Sub

    <Fact>
    Public Sub Consumption_is_what_the_store_issued_in_the_last_days()
        Dim bll As New IndentAuthorizeBLL
        ' The last argument is the number of days: "1" covers today's issues, "2" raises IT001
        ' from 30 to 50, and "7" adds IT003.
        Dim today As DataTable = bll.consumptiondays("ST1", "1")
        Assert.Equal({"IT001", "IT002"}, Column(today, "IT_CODE"))
        Assert.Equal({"30", "10"}, Column(today, "SIN_QTY"))
        Assert.Equal({"50", "10"}, Column(bll.consumptiondays("ST1", "2"), "SIN_QTY"))
        Assert.Equal({"IT001", "IT002", "IT003"}, Column(bll.consumptiondays("ST1", "7"), "IT_CODE"))
    End Sub

    <Fact>
    Public Sub Lines_of_an_indent_and_none_without_one()
        Dim bll As New IndentAuthorizeBLL
        ' Line Value is quantity times rate: 40 × 1.50 = 60.00. countnos is the indent's line
        ' count, 3.
        Dim dt As DataTable = bll.GetIndentPreparationDetailsForAuth("104", "N", "")
        Dim columns As String() = {"VSl", "Sl", "Item", "Itemcode", "store_stk", "Loc_stock", "supcode", "Quantity", "Date", "Unit",
            "Supplier", "Saved", "Removed", "ITN_SLNO", "CMC_DESC", "MFC_DESC", "DOC_NAME", "Value", "saleqty", "Free_qty",
            "ITN_STRIP", "Itn_Prate", "DO_CODE", "INC_SLNO", "countnos", "INC_MARK", "IN_NO"}
        Assert.Equal(columns, Names(dt))
        Assert.Equal({"IT001", "IT002", "IT005"}, Column(dt, "Itemcode"))
        Dim r As DataRow = dt.Rows(0)
        Assert.Equal({"1", "Paracetamol 500mg Tab", "500", "20", "SU1", "Apex Distributors", "40", "60.00", "1.50", "4", "10", "1", "0", "3", "N", "IND/104"},
                     {r("Sl"), r("Item"), r("store_stk"), r("Loc_stock"), r("supcode"), r("Supplier"), r("Quantity"), r("Value"),
                      r("Itn_Prate"), r("Free_qty"), r("ITN_STRIP"), r("Saved"), r("Removed"), r("countnos"), r("INC_MARK"), r("IN_NO")}.Select(Function(o) CStr(o)))
        ' With no indent number the result has no rows but keeps the same columns, so the page can
        ' still bind an empty grid.
        Dim none As DataTable = bll.GetIndentPreparationDetailsForAuth("", "", "")
        Assert.Equal(0, none.Rows.Count)
        Assert.Equal(columns, Names(none))
    End Sub

    <Fact>
    Public Sub Lookups_answer_matching_rows()
        Dim prep As New IndentPreparationBLL
        ' "para" matches IT007 and IT001. IT007 has no stock row in the unit that raised indent
        ' 104, so its Loc_stock is 0.
        Dim items As DataTable = prep.GetItemsForLookup("para", "ST1", "104")
        Assert.Equal({"IT007", "IT001"}, Column(items, "IT_CODE"))
        Assert.Equal({"40", "500"}, Column(items, "store_stk"))
        Assert.Equal({"0", "20"}, Column(items, "Loc_stock"))
        Dim r As DataRow = items.Rows(1)
        Assert.Equal({"Paracetamol 500mg Tab", "Paracetamol", "Acme Pharma", "Tab", "10"}, {r("ITC_DESC"), r("CMC_DESC"), r("MFC_DESC"), r("UNIT"), CStr(r("ITN_STRIP"))})
        Assert.Equal({"IT003", "IT005", "IT002", "IT007", "IT001"}, Column(prep.GetItemsForLookup("C", "ST1", ""), "IT_CODE"))
        ' ILIKE ignores case, so "10MG" still finds IT005.
        Assert.Equal({"IT005"}, Column(prep.GetItemsForLookup("10MG", "ST1", ""), "IT_CODE"))
        Assert.Equal({"SU1", "SU2", "SU3"}, Column(prep.GetSuppliers("a"), "SU_CODE"))
        Assert.Equal({"City Pharma Traders"}, Column(prep.GetSuppliers("pharma"), "SUC_DESC"))
        ' Authorities use the same contains-match lookup as suppliers.
        Assert.Equal({"DA2"}, Column(New IndentAuthorizeBLL().GetAuthorities("chief"), "DA_CODE"))
    End Sub

End Class
