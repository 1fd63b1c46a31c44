' Stand-in for the outside library RenleTro.Data (not available here): SqlConnectionManager, the base
' class of the project's data managers, with the helpers that read reader cells (NULL gives the
' caller's default) and build typed SqlClient parameters (Nothing is sent as NULL).
Imports System.Data
Imports System.Data.SqlClient

Namespace RenleTro.Data

    Public Class SqlConnectionManager

        Public Const Str_Empty As String = ""
        ''' <summary>The key column of every table (and the name of its parameter).</summary>
        Public Const _RECID As String = "RecId"

        Private Shared Function IsNull(value As Object) As Boolean
            Return value Is Nothing OrElse TypeOf value Is DBNull
        End Function

        Public Shared Function GetIntegerValue(value As Object, defaultValue As Integer) As Integer
            Return If(IsNull(value), defaultValue, Convert.ToInt32(value))
        End Function

        Public Shared Function GetDateValue(value As Object, defaultValue As Date) As Date
            Return If(IsNull(value), defaultValue, Convert.ToDateTime(value))
        End Function

        ''' <summary>The cell as text; trimmed when trim is True.</summary>
        Public Shared Function GetStringValue(value As Object, defaultValue As String, trim As Boolean) As String
            If IsNull(value) Then Return defaultValue
            Return If(trim, value.ToString().Trim(), value.ToString())
        End Function

        Public Shared Function GetBooleanValue(value As Object, defaultValue As Boolean) As Boolean
            Return If(IsNull(value), defaultValue, Convert.ToBoolean(value))
        End Function

        Public Shared Function AsSqlParameter(name As String, value As Integer) As SqlParameter
            Return New SqlParameter(name, SqlDbType.Int) With {.Value = value}
        End Function

        Public Shared Function AsSqlParameter(name As String, value As Long) As SqlParameter
            Return New SqlParameter(name, SqlDbType.BigInt) With {.Value = value}
        End Function

        Public Shared Function AsSqlParameter(name As String, value As Boolean) As SqlParameter
            Return New SqlParameter(name, SqlDbType.Bit) With {.Value = value}
        End Function

        ''' <summary>A datetime parameter; with unsetAsNull an unset Date (Date.MinValue) is sent as NULL.</summary>
        Public Shared Function AsSqlParameter(name As String, value As Date, unsetAsNull As Boolean) As SqlParameter
            Return New SqlParameter(name, SqlDbType.DateTime) With {.Value = If(unsetAsNull AndAlso value = Date.MinValue, DBNull.Value, CObj(value))}
        End Function

        ''' <summary>An nvarchar(size) parameter; Nothing is sent as NULL, and so is "" with emptyAsNull.</summary>
        Public Shared Function AsSqlParameter(name As String, value As String, size As Integer, emptyAsNull As Boolean) As SqlParameter
            Dim isNull As Boolean = value Is Nothing OrElse (emptyAsNull AndAlso value.Length = 0)
            Return New SqlParameter(name, SqlDbType.NVarChar, size) With {.Value = If(isNull, DBNull.Value, CObj(value))}
        End Function

    End Class

End Namespace
