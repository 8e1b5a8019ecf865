' Stand-in for the maker's operator class (clsTANTO.mclsTANTO): looks the operator up in the
' operator master TANTO.
Namespace clsTANTO

    Public Class mclsTANTO

        Public mcnnMate As OracleConnection
        Public mobjcommDB As clsCommDB.mclsCommDB
        Public mintKAISYA As Integer
        Public mlngCD As Long
        Public mstrTANTO_Name As String = ""
        Public mintLevel As Integer
        Public mintPassWord As Integer

        ''' <summary>True and the operator's name, level and password when mlngCD is in the master of mintKAISYA.</summary>
        Public Function fncTANTO_Check() As Boolean
            Using cmd = mcnnMate.CreateCommand()
                cmd.CommandText = "SELECT NM, TLEVEL, PASSWD FROM TANTO WHERE KAISYA = :KAISYA AND CD = :CD"
                AddParameter(cmd, "KAISYA", mintKAISYA)
                AddParameter(cmd, "CD", mlngCD)
                Using reader = cmd.ExecuteReader()
                    If Not reader.Read() Then
                        mstrTANTO_Name = ""
                        mintLevel = 0
                        mintPassWord = 0
                        Return False
                    End If
                    mstrTANTO_Name = CStr(reader("NM"))
                    mintLevel = CInt(reader("TLEVEL"))
                    mintPassWord = If(IsDBNull(reader("PASSWD")), 0, CInt(reader("PASSWD")))
                    Return True
                End Using
            End Using
        End Function

        Friend Shared Sub AddParameter(cmd As OracleCommand, strName As String, objValue As Object)
            Dim parameter = cmd.CreateParameter()
            parameter.ParameterName = strName
            parameter.Value = objValue
            cmd.Parameters.Add(parameter)
        End Sub
    End Class

End Namespace
