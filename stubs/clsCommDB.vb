' Stand-in for the company's common DB class clsCommDB: settings file, database open, database
' clock, message master, error log and writing the settings back. Written from its callers.
Imports System.IO
Imports System.Xml.Serialization
Imports Oracle.DataAccess.Client

Namespace clsCommDB

    ''' <summary>The settings file INI\CommDB.xml under the program folder; every value is text.</summary>
    Public Class XmlSettings
        Public Xml会社 As String = "1"
        Public Xml店舗 As String = "0"
        Public Xml名称 As String = ""
        Public Xml端末 As String = "0"
        Public Xml端末名称 As String = ""
        Public Xml担当者 As String = "0"
        Public Xml複数起動 As String = "0"
        Public Xmlオラクル As String = ""
        Public XmlCSV_READ_PATH As String = ""
        Public XmlCSV_READ_PATHLast As String = ""
        Public XmlCSV_READ_Last As String = "0"
        Public XmlCSV_WRITE_PATH As String = ""
        Public XmlCSV_WRITE_PATHLast As String = ""
        Public XmlCSV_WRITE_Last As String = "0"
        Public XmlEXCEL_PATH As String = ""
        Public XmlPDF_PATH As String = ""
        Public XmlLOG_PATH As String = ""
        Public XmlLOG As String = ""
        Public Xml端末Level As String = "0"
        Public Xml担当Level As String = "0"
        Public XmlメンテMode As String = "0"
        Public Xml実行チェック As String = "False"
        Public XmlSuperPassWord As String = "0"
        Public XmlPrintNo As String = "0"
        Public Xml検索 As String = "0"
        Public Xml処理店舗 As String = "0"
        Public Xmlプリンター As String = ""
        Public Xml週開始曜日 As String = "1"
        Public XmlTotalPage As String = "0"
        Public XmlDMType As String = "0"
    End Class

    Public Class mclsCommDB

        Public Xml初期設定 As New XmlSettings
        Public mstrPATH As String = ""
        Public gintSYS_TYPE As Integer = 0
        Public mstrSYSTEM_DIR As String = ""
        Public mcnnMate As New OracleConnection
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer
        Public mstrMsg_1 As String = ""
        Public mbln起動終了No_Log As Boolean

        Public mstrCSV_Write_Title As String
        Public mstrCSV_Write_Path As String
        Public mstrCSV_Write_Name As String
        Public mstrCSV_Write_Filter As String
        Public mstrCSV_Write_Filter_Chk As String
        Public mstrCSV_Write_File_Name As String
        Public mintCSV_Write_Status As Integer

        Private Shared ReadOnly Serializer As New XmlSerializer(GetType(XmlSettings))

        Private ReadOnly Property SettingsFile As String
            Get
                Return Path.Combine(mstrPATH, "INI", "CommDB.xml")
            End Get
        End Property

        ''' <summary>Reads the settings file; False when it is missing or unreadable.</summary>
        Public Function pfc共通開始(ByVal objForm As Object) As Boolean
            Try
                Using reader As New StreamReader(SettingsFile)
                    Xml初期設定 = CType(Serializer.Deserialize(reader), XmlSettings)
                End Using
                Return True
            Catch ex As Exception
                psbログ出力ERR("clsCommDB", "pfc共通開始", ex)
                Return False
            End Try
        End Function

        Public Function pfcDBOpen() As Boolean
            Try
                mcnnMate = New OracleConnection(Xml初期設定.Xmlオラクル)
                mcnnMate.Open()
                Return True
            Catch ex As Exception
                psbログ出力ERR("clsCommDB", "pfcDBOpen", ex)
                Return False
            End Try
        End Function

        ''' <summary>The database clock: mintSYSDATE yyyymmdd, mintSYSDATE_Time hhmmss.</summary>
        Public Sub pfcGetSysdate()
            Dim s As String = CStr(StubDb.Scalar(mcnnMate, "SELECT TO_CHAR(SYSDATE, 'YYYYMMDDHH24MISS') FROM DUAL"))
            mintSYSDATE = CInt(s.Substring(0, 8))
            mintSYSDATE_Time = CInt(s.Substring(8, 6))
        End Sub

        ''' <summary>Message master text of (a, b) into mstrMsg_1; False when there is none.</summary>
        Public Function FncGET_MSG(ByVal intCD1 As Integer, ByVal intCD2 As Integer) As Boolean
            Dim msg As Object = StubDb.Scalar(mcnnMate, "SELECT MSG FROM MSGMF WHERE CD1 = @p0 AND CD2 = @p1", intCD1, intCD2)
            mstrMsg_1 = If(msg Is Nothing, "", CStr(msg))
            Return msg IsNot Nothing
        End Function

        ''' <summary>Appends one line to ERR_yyyyMMdd.log in the log folder (LOG under the program
        ''' folder when the settings name none).</summary>
        Public Sub psbログ出力ERR(ByVal strPGMID As String, ByVal strText As String, ByVal ex As Exception)
            Dim dir As String = Xml初期設定.XmlLOG_PATH
            If String.IsNullOrEmpty(dir) Then dir = Path.Combine(mstrPATH, "LOG")
            Directory.CreateDirectory(dir)
            File.AppendAllText(Path.Combine(dir, "ERR_" & Now.ToString("yyyyMMdd") & ".log"),
                               Now.ToString("yyyy/MM/dd HH:mm:ss") & vbTab & strPGMID & vbTab & strText &
                               If(ex Is Nothing, "", vbTab & ex.Message) & Environment.NewLine)
        End Sub

        ''' <summary>Writes the settings back to the settings file.</summary>
        Public Sub psb共通終了()
            Using writer As New StreamWriter(SettingsFile, False)
                Serializer.Serialize(writer, Xml初期設定)
            End Using
        End Sub

        Public Sub pfcCSV_Write_Main()
            mstrCSV_Write_File_Name = Path.Combine(mstrCSV_Write_Path, mstrCSV_Write_Name)
        End Sub

        Public Function pfcCSV_Write_Item(ByVal strPGMID As String, ByVal blnAppend As Boolean, ByVal strLine As String) As Boolean
            Try
                Using writer As New StreamWriter(mstrCSV_Write_File_Name, blnAppend, System.Text.Encoding.GetEncoding("Shift_JIS"))
                    writer.WriteLine(strLine)
                End Using
                Return True
            Catch ex As Exception
                psbログ出力ERR(strPGMID, mstrCSV_Write_File_Name, ex)
                Return False
            End Try
        End Function
    End Class

End Namespace
