' Stand-in for the maker's master lookup dialog (frmMASTER_GET.mfrmMASTER_GET): lists the masters
' of mintInMaster (14: the operators of mintInKaisya); choosing one sets mblnOutFlag and mlngOutCD.
Namespace frmMASTER_GET

    Public Class mfrmMASTER_GET
        Inherits Form

        Public mobjCmn As clsCommDB.mclsCommDB
        Public mcnnMate As OracleConnection
        Public mblnInCond1_Flag As Boolean
        Public mstrInCond1_Name As String = ""
        Public mlngInCond1_From As Long
        Public mlngInCond1_To As Long
        Public mblnInCond2_Flag As Boolean
        Public mstrInCond2_Name As String = ""
        Public mlngInCond2_From As Long
        Public mlngInCond2_To As Long
        Public mintInMaster As Integer
        Public mintInKaisya As Integer
        Public mblnOutFlag As Boolean
        Public mlngOutCD As Long

        Private ReadOnly mlstMaster As New ListBox() With {.Name = "lstMaster", .Dock = DockStyle.Fill}
        Private ReadOnly mbtnOK As New Button() With {.Name = "btnOK", .Text = "選択", .Dock = DockStyle.Bottom, .Height = 30}
        Private ReadOnly mbtnCancel As New Button() With {.Name = "btnCancel", .Text = "キャンセル", .Dock = DockStyle.Bottom, .Height = 30, .DialogResult = DialogResult.Cancel}
        Private ReadOnly mlngCodes As New List(Of Long)

        Public Sub New()
            Text = "マスター検索"
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(360, 400)
            Controls.AddRange({mlstMaster, mbtnOK, mbtnCancel})
            CancelButton = mbtnCancel
            AddHandler mbtnOK.Click, Sub() subChoose()
            AddHandler mlstMaster.DoubleClick, Sub() subChoose()
        End Sub

        Protected Overrides Sub OnLoad(e As EventArgs)
            MyBase.OnLoad(e)
            mblnOutFlag = False
            If mintInMaster <> 14 Then Exit Sub
            Using cmd = mcnnMate.CreateCommand()
                cmd.CommandText = "SELECT CD, NM FROM TANTO WHERE KAISYA = :KAISYA ORDER BY CD"
                clsTANTO.mclsTANTO.AddParameter(cmd, "KAISYA", mintInKaisya)
                Using reader = cmd.ExecuteReader()
                    While reader.Read()
                        mlngCodes.Add(CLng(reader("CD")))
                        mlstMaster.Items.Add(Format(reader("CD"), "00000") & "  " & CStr(reader("NM")))
                    End While
                End Using
            End Using
            If mlstMaster.Items.Count > 0 Then mlstMaster.SelectedIndex = 0
        End Sub

        Private Sub subChoose()
            If mlstMaster.SelectedIndex < 0 Then Exit Sub
            mlngOutCD = mlngCodes(mlstMaster.SelectedIndex)
            mblnOutFlag = True
            DialogResult = DialogResult.OK
        End Sub
    End Class

End Namespace
