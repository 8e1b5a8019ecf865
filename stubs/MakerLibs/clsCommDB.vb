' Stand-in for the maker's common class (clsCommDB.mclsCommDB): the settings file INI\初期設定.xml
' under the program's folder, the database connection, the database clock and the log lines.
Imports System.IO
Imports System.Xml.Serialization

Namespace clsCommDB

    ''' <summary>The settings, one element each, as the settings file holds them.</summary>
    <XmlRoot("初期設定")>
    Public Class Xml初期設定Data
        Public Xml会社 As String = "1"
        Public Xml店舗 As String = "1"
        Public Xml名称 As String = ""
        Public Xml端末 As String = "1"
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
        Public XmlLOG_PATH As String = "LOG"
        Public XmlLOG As String = ""
        Public Xml端末Level As String = "0"
        Public Xml担当Level As String = "0"
        Public XmlメンテMode As String = "0"
        Public Xml実行チェック As String = "True"
        Public XmlSuperPassWord As String = "0"
        Public XmlPrintNo As String = "0"
        Public Xml検索 As String = "0"
        Public Xml処理店舗 As String = "0"
    End Class

    Public Class mclsCommDB

        Public mstrPATH As String = ""
        Public Xml初期設定 As New Xml初期設定Data
        Public mcnnMate As OracleConnection
        Public mintSYSDATE As Integer
        Public mintSYSDATE_Time As Integer

        Private ReadOnly mobjSerializer As New XmlSerializer(GetType(Xml初期設定Data))

        Private ReadOnly Property SettingsFile As String
            Get
                Return Path.Combine(mstrPATH, "INI", "初期設定.xml")
            End Get
        End Property

        ''' <summary>Reads the settings file; False when it can't be read.</summary>
        Public Function pfc共通開始() As Boolean
            Try
                Using stream As New FileStream(SettingsFile, FileMode.Open, FileAccess.Read)
                    Xml初期設定 = DirectCast(mobjSerializer.Deserialize(stream), Xml初期設定Data)
                End Using
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Writes the settings back to the settings file.</summary>
        Public Sub psb共通終了()
            Using stream As New FileStream(SettingsFile, FileMode.Create, FileAccess.Write)
                mobjSerializer.Serialize(stream, Xml初期設定)
            End Using
        End Sub

        ''' <summary>Opens mcnnMate with the settings' Oracle connection string.</summary>
        Public Function pfcDBOpen() As Boolean
            Try
                mcnnMate = New OracleConnection(Xml初期設定.Xmlオラクル)
                mcnnMate.Open()
                Return True
            Catch ex As Exception
                psbログ出力ERR("clsCommDB", "", ex)
                Return False
            End Try
        End Function

        ''' <summary>The database clock as yyyymmdd and hhmmss.</summary>
        Public Sub pfcGetSysdate()
            Using cmd = mcnnMate.CreateCommand()
                cmd.CommandText = "SELECT TO_CHAR(SYSDATE, 'YYYYMMDD') AS SDATE, TO_CHAR(SYSDATE, 'HH24MISS') AS STIME FROM DUAL"
                Using reader = cmd.ExecuteReader()
                    reader.Read()
                    mintSYSDATE = CInt(reader("SDATE"))
                    mintSYSDATE_Time = CInt(reader("STIME"))
                End Using
            End Using
        End Sub

        ''' <summary>Appends a dated line to the day's log file in the settings' log folder.</summary>
        Public Sub psbログ出力(ByVal strText As String)
            Dim strFolder As String = Path.Combine(mstrPATH, Xml初期設定.XmlLOG_PATH)
            Directory.CreateDirectory(strFolder)
            File.AppendAllText(Path.Combine(strFolder, Format(Now, "yyyyMMdd") & ".log"),
                               Format(Now, "yyyy/MM/dd HH:mm:ss") & " " & strText & vbCrLf)
        End Sub

        Public Sub psbログ出力ERR(ByVal strPGMID As String, ByVal strSQL As String, ByVal ex As Exception)
            psbログ出力(strPGMID & " , ERR , " & strSQL & If(ex Is Nothing, "", " , " & ex.Message))
        End Sub
    End Class

End Namespace
