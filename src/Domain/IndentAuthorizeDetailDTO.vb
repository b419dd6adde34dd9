Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>One item line of an indent, with the text the page posts for it.</summary>
    Public Class IndentAuthorizeDetailDTO
        Public Property INN_QTY As String
        Public Property INN_FREE As String
        Public Property INN_SALEQTY As String
        Public Property INN_RATE As String
        Public Property itcode As String
        Public Property itnslno As String
        Public Property sucode As String
        Public Property Removed As Boolean
        Public Property Saved As Boolean
    End Class

End Namespace
