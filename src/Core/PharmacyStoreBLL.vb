Namespace Cylaza.Sysatro.CAS.Core

    Public Class PharmacyStoreBLL

        ''' <summary>The session's hospital's decimals: HON_DECIMAL (values), HON_INVENTORYDECIMAL (rates).</summary>
        Public Function GetInventorySettingsForHospital() As DataTable
            ' The hospital code comes from the current request's session key HoCode, so a live
            ' HttpContext is needed, and a session without that key matches no row.
            Return Db.Query("SELECT HON_DECIMAL AS ""HON_DECIMAL"", HON_INVENTORYDECIMAL AS ""HON_INVENTORYDECIMAL"" " &
                            "FROM hospital WHERE HO_CODE = @p0", CStr(System.Web.HttpContext.Current.Session("HoCode")))
        End Function

    End Class

End Namespace
