''' <summary>The page method LoadAjax: free quantity and rate from a supplier's offer (db/seed.sql).</summary>
Public Class LoadAjaxTests

    Public Sub New()
        SignInSession()
    End Sub

    Private Shared Function Ajax(ByVal item As String, ByVal supplier As String, ByVal qty As String) As Dictionary(Of String, String)
        Return PharmacyStore_IndentAuthorization2.LoadAjax("HO1", item, supplier, qty, 2)
    End Function

    <Fact>
    Public Sub Quantity_a_multiple_of_the_offer()
        ' IT002 from SU1: buy 10, get 1 free, strip 1, rate 12.50
        Dim r As Dictionary(Of String, String) = Ajax("IT002", "SU1", "100")
        Assert.Equal("10", r("FQty"))
        Assert.Equal("12.50", r("rate"))
    End Sub

    <Fact>
    Public Sub Quantity_not_a_multiple_counts_the_whole_offers_only()
        Assert.Equal("10", Ajax("IT002", "SU1", "107")("FQty"))
        Assert.Equal("0", Ajax("IT002", "SU1", "9")("FQty"))
    End Sub

    <Fact>
    Public Sub Free_quantity_is_rounded_to_the_strip()
        ' IT001 from SU2 and IT006 from SU2: buy 10, get 2; strips of 10 and 15
        Assert.Equal("20", Ajax("IT001", "SU2", "80")("FQty"))   ' 16 -> up to the strip
        Assert.Equal("10", Ajax("IT001", "SU2", "60")("FQty"))   ' 12 -> down to a ten
        Assert.Equal("30", Ajax("IT006", "SU2", "80")("FQty"))   ' 16 -> up to the strip of 15
    End Sub

    <Fact>
    Public Sub No_offer_or_no_rate()
        Dim none As Dictionary(Of String, String) = Ajax("IT005", "SU1", "100")
        Assert.Equal("0", none("FQty"))
        Assert.False(none.ContainsKey("rate"))
        Dim noRate As Dictionary(Of String, String) = Ajax("IT003", "SU2", "10")
        Assert.Equal({"2", "0"}, {noRate("FQty"), noRate("rate")})
    End Sub

End Class
