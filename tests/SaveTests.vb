''' <summary>saveindentauthorizeNew on the spare pending indent 104; the seed is loaded again afterwards.</summary>
Public Class SaveTests

    Public Sub New()
        SignInSession()
    End Sub

    Private Shared Function Line(ByVal slno As String, ByVal item As String, ByVal supplier As String, ByVal qty As String, ByVal rate As String,
                                 ByVal saved As Boolean, Optional ByVal removed As Boolean = False) As IndentAuthorizeDetailDTO
        ' Free and sale quantities are left empty, so each line supplies only item, supplier,
        ' quantity and rate.
        Return New IndentAuthorizeDetailDTO With {.itnslno = slno, .itcode = item, .sucode = supplier, .INN_QTY = qty, .INN_FREE = "",
                                                  .INN_SALEQTY = "", .INN_RATE = rate, .Saved = saved, .Removed = removed}
    End Function

    Private Shared Function Save(ByVal ParamArray lines() As IndentAuthorizeDetailDTO) As Boolean
        ' Every save goes to indent 104 with authority DA2, user US1 and fixed machine and OS-user
        ' values, which the later read-back checks.
        Dim dto As New IndentAuthorizeDto With {.incslno = "104", .dacode = "DA2", .uscode = "US1", .apcmachine = "127.0.0.1", .apcosuser = "tester"}
        dto.LisDetial.AddRange(lines)
        Return New IndentAuthorizeBLL().saveindentauthorizeNew(New List(Of IndentAuthorizeDto) From {dto})
    End Function

    <Fact>
    Public Sub Save_authorises_the_indent_with_its_lines_or_stores_nothing()
        Dim bll As New IndentAuthorizeBLL
        Try
            Assert.False(Save(Line("1", "IT001", "SU2", "55", "1.60", True), Line("4", "NOPE", "SU1", "5", "1", False)))
            ' A non-numeric quantity also fails the save.
            Assert.False(Save(Line("1", "IT001", "SU2", "ten", "1.60", True)))
            ' After both failures the indent is still pending, with its seed quantities 40, 20 and
            ' 30.
            Assert.Equal("N", Scalar("SELECT INC_MARK FROM indent WHERE INC_SLNO = '104'"))
            Assert.Equal({"40", "20", "30"}, Column(bll.GetIndentPreparationDetailsForAuth("104", "N", ""), "Quantity"))

            Dim edited As IndentAuthorizeDetailDTO = Line("1", "IT001", "SU2", "50", "1.60", True)
            edited.INN_FREE = "10"
            ' Saved True updates an existing line, Saved with Removed deletes it, and Saved False
            ' inserts a new line under its given serial number.
            Assert.True(Save(edited, Line("2", "IT002", "SU3", "20", "12.00", True, True), Line("4", "IT004", "SU1", "20", "8.00", False)))

            ' Indent 104 is dated today, so a today-only range finds it.
            Dim indent As DataRow = bll.AuthorizeloadNew("ST1", Date.Today, Date.Today, "1", "").Select("INC_SLNO = '104'")(0)
            Assert.Equal({"Y", "Chief Pharmacist"}, {indent("INC_MARK"), indent("DAC_DESC")})
            Assert.Equal("US1|127.0.0.1|tester|true", Scalar("SELECT INC_AUTHUSCODE || '|' || INC_MACHINE || '|' || INC_OSUSER || '|' || " &
                                                             "(IND_AUTHDATE IS NOT NULL) FROM indent WHERE INC_SLNO = '104'"))
            Dim lines As DataTable = bll.GetIndentPreparationDetailsForAuth("104", "Y", "")
            Assert.Equal({"IT001", "IT005", "IT004"}, Column(lines, "Itemcode"))
            ' Serial 2 is gone and the inserted line keeps serial 4, so the numbers are not closed
            ' up.
            Assert.Equal({"1", "3", "4"}, Column(lines, "ITN_SLNO"))
            Assert.Equal({"50", "30", "20"}, Column(lines, "Quantity"))
            Assert.Equal({"10", "0", "0"}, Column(lines, "Free_qty"))
            Assert.Equal({"SU2", "", "SU1"}, Column(lines, "supcode"))
            Assert.Equal({"1.60", "0.00", "8.00"}, Column(lines, "Itn_Prate"))
        Finally
            ReloadSeed()
        End Try
    End Sub

End Class
