Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>One indent to authorise, as the page's Save gathers it, with its item lines.</summary>
    Public Class IndentAuthorizeDto
        Public Property apddocdate As String
        Public Property dacode As String
        Public Property inno As String
        Public Property crtuscode As String
        Public Property uscode As String
        Public Property mhcode As String
        Public Property apcmachine As String
        Public Property apcosuser As String
        Public Property stcode As String
        Public Property incslno As String
        Public Property LisDetial As New List(Of IndentAuthorizeDetailDTO)
    End Class

End Namespace
