' Stand-ins for the company's master-data classes (stores, staff, postcodes, name master,
' departments, makers, products, item numbers, customers). Each reads its table on the
' connection the program hands it; written from how the program calls them.
Imports Oracle.DataAccess.Client

''' <summary>Runs a query on the stand-in connection; its values are given as @p0, @p1, ... in that order.</summary>
Friend Module StubDb
    Private Function NewCommand(ByVal cnn As OracleConnection, ByVal sql As String, ByVal values() As Object) As OracleCommand
        Dim cmd As New OracleCommand(sql, cnn)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd
    End Function

    Function Query(ByVal cnn As OracleConnection, ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using cmd As OracleCommand = NewCommand(cnn, sql, values)
            Using reader As OracleDataReader = cmd.ExecuteReader()
                dt.Load(reader)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>The first value of the first row; Nothing when there is no row or it is NULL.</summary>
    Function Scalar(ByVal cnn As OracleConnection, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cmd As OracleCommand = NewCommand(cnn, sql, values)
            Dim value As Object = cmd.ExecuteScalar()
            Return If(IsDBNull(value), Nothing, value)
        End Using
    End Function
End Module

''' <summary>What every master class holds: the connection, the common DB class and the company.</summary>
Public MustInherit Class clsMasterBase
    Public mcnnMate As OracleConnection
    Public mobjcommDB As clsCommDB.mclsCommDB
    Public mintKAISYA As Integer

    Protected Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Return StubDb.Query(mcnnMate, sql, values)
    End Function

    Protected Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Return StubDb.Scalar(mcnnMate, sql, values)
    End Function

    ''' <summary>Adds each CD / NM row of the query to a table whose columns the caller made.</summary>
    Protected Function FillCodeName(ByVal target As DataTable, ByVal nameColumn As String, ByVal sql As String, ByVal ParamArray values() As Object) As Boolean
        For Each row As DataRow In Query(sql, values).Rows
            Dim newRow As DataRow = target.NewRow()
            newRow("CD") = row("CD")
            newRow(nameColumn) = row("NM")
            target.Rows.Add(newRow)
        Next
        Return target.Rows.Count > 0
    End Function
End Class

Namespace clsTENPO
    Public Class clsTENPO
        Inherits clsMasterBase
        Public Function fncSQL_DataTable_Index_Get(ByVal dt As DataTable) As Boolean
            Return FillCodeName(dt, "NM", "SELECT CD, NM FROM TENPO WHERE KAISYA = @p0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace

Namespace clsTANTO
    Public Class clsTANTO
        Inherits clsMasterBase
        Public mlngCD As Long
        Public mstrTANTO_Name As String
        Public mintLevel As Integer
        Public mintPassWord As Integer

        ''' <summary>Reads staff member mlngCD: name, level and password (0: none).</summary>
        Public Function fncTANTO_Check() As Boolean
            Dim dt As DataTable = Query("SELECT NM, TLEVEL, PASSWD FROM TANTO WHERE KAISYA = @p0 AND CD = @p1", mintKAISYA, mlngCD)
            mstrTANTO_Name = Nothing
            mintLevel = 0
            mintPassWord = 0
            If dt.Rows.Count = 0 Then Return False
            mstrTANTO_Name = CStr(dt.Rows(0)("NM"))
            mintLevel = CInt(dt.Rows(0)("TLEVEL"))
            mintPassWord = CInt(dt.Rows(0)("PASSWD"))
            Return True
        End Function

        Public Function fncSQL_DataTable_Index_Get(ByVal dt As DataTable) As Boolean
            Return FillCodeName(dt, "NM", "SELECT CD, NM FROM TANTO WHERE KAISYA = @p0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace

Namespace clsZIPMF
    Public Class clsZIPMF
        Inherits clsMasterBase
        Public mintCD As Integer
        Public mstrZIPMF_Name As String

        Public Function fncZIPMF_Check() As Boolean
            mstrZIPMF_Name = CStr(Scalar("SELECT NM FROM ZIPMF WHERE CD = @p0", mintCD))
            Return mstrZIPMF_Name IsNot Nothing
        End Function

        Public Function fncSQL_DataTable_Index_Get(ByVal dt As DataTable) As Boolean
            Return FillCodeName(dt, "NM1", "SELECT CD, NM FROM ZIPMF ORDER BY CD")
        End Function

        ''' <summary>Only the postcodes whose first three digits are intZip_Up.</summary>
        Public Function fncSQL_DataTable_Index_Get_1(ByVal dt As DataTable, ByVal intZip_Up As Integer) As Boolean
            Return FillCodeName(dt, "NM1", "SELECT CD, NM FROM ZIPMF WHERE CD BETWEEN @p0 AND @p1 ORDER BY CD", intZip_Up * 10000, intZip_Up * 10000 + 9999)
        End Function
    End Class
End Namespace

Namespace clsSNAME
    ''' <summary>Name master: main code mintMain, sub code mlngSub.</summary>
    Public Class clsSNAME
        Inherits clsMasterBase
        Public mintMain As Integer
        Public mlngSub As Long
        Public mstrSname_Name As String

        Public Function fncSname_Check() As Boolean
            mstrSname_Name = CStr(Scalar("SELECT NM FROM SNAME WHERE KAISYA = @p0 AND MAIN = @p1 AND SUB = @p2", mintKAISYA, mintMain, mlngSub))
            Return mstrSname_Name IsNot Nothing
        End Function

        ''' <summary>The names of main code mintMain (sub code 0, the caption, left out).</summary>
        Public Function fncSNAME_DataTable_Get_NM(ByVal dt As DataTable) As Boolean
            Return FillCodeName(dt, "NM", "SELECT SUB AS CD, NM FROM SNAME WHERE KAISYA = @p0 AND MAIN = @p1 AND SUB > 0 ORDER BY SUB", mintKAISYA, mintMain)
        End Function
    End Class
End Namespace

Namespace clsBUMON
    Public Class clsBUMON
        Inherits clsMasterBase
        Public Function fncSQL_DataTable_Index_Get(ByVal dt As DataTable) As Boolean
            Return FillCodeName(dt, "NM", "SELECT CD, NM FROM BUMON WHERE KAISYA = @p0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace

Namespace clsMAKER
    Public Class clsMAKER
        Inherits clsMasterBase
        Public Function fncSQL_DataTable_Index_Get(ByVal dt As DataTable) As Boolean
            Return FillCodeName(dt, "NM", "SELECT CD, NM FROM MAKER WHERE KAISYA = @p0 ORDER BY CD", mintKAISYA)
        End Function
    End Class
End Namespace

Namespace clsSYOHN
    Public Structure udtSYOHN
        Public mintKAISYA As Integer
        Public mintTENPO As Integer
        Public mlngCD As Long
        Public mstrNM As String
    End Structure

    Public Class clsSyohin
        Inherits clsMasterBase
        Public mudtSYOHN(0) As udtSYOHN

        Public Sub sub商品_Clear_All()
            ReDim mudtSYOHN(0)
        End Sub

        ''' <summary>Reads product mudtSYOHN(0).mlngCD (its JAN code) into mudtSYOHN(0).mstrNM.</summary>
        Public Function fnc商品_get() As Boolean
            mudtSYOHN(0).mstrNM = CStr(Scalar("SELECT NM FROM SYOHN WHERE KAISYA = @p0 AND JAN = @p1", mudtSYOHN(0).mintKAISYA, mudtSYOHN(0).mlngCD))
            Return mudtSYOHN(0).mstrNM IsNot Nothing
        End Function
    End Class
End Namespace

Namespace clsHINBAN
    Public Class clsHINBAN
        Inherits clsMasterBase
        Public mstrHINBAN As String
        Public mstrHINBAN_NM As String

        Public Function Fnc品番_Check_2() As Boolean
            mstrHINBAN_NM = CStr(Scalar("SELECT NM FROM HINBAN WHERE KAISYA = @p0 AND HINBAN = @p1", mintKAISYA, mstrHINBAN))
            Return mstrHINBAN_NM IsNot Nothing
        End Function
    End Class
End Namespace

Namespace clsKMF
    Public Structure udtKMF
        Public mintKAISYA As Integer
        Public mlngCD As Long
        Public mlngCCD As Long
    End Structure

    Public Class clsKMF
        Inherits clsMasterBase
        Public mudtKMF(0) As udtKMF

        Public Sub sub顧客_Clear_All()
            ReDim mudtKMF(0)
        End Sub

        ''' <summary>The customer number (CD) of card code mudtKMF(0).mlngCCD.</summary>
        Public Function fnc顧客_get2() As Boolean
            Dim cd As Object = Scalar("SELECT CD FROM KMF WHERE KAISYA = @p0 AND CCD = @p1 AND DELDATE = 0", mudtKMF(0).mintKAISYA, mudtKMF(0).mlngCCD)
            If cd Is Nothing Then Return False
            mudtKMF(0).mlngCD = CLng(cd)
            Return True
        End Function
    End Class
End Namespace
