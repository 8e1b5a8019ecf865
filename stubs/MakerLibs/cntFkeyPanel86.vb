' Stand-in for the maker's function-key panel (cntFkeyPanel86): twelve buttons that show keys 1-12
' (page 1) or 13-24 (page 2) and raise cntFkey_Down for an enabled key, from a key or a click.
Namespace cntFkeyPanel86

    Public Class cntFkeyPanel86
        Inherits UserControl

        Public mcntFPintF_FUNC(24) As Boolean
        Public mcntFPstrL_NAME(24) As String
        Public mcntFPstrB_NAME(24) As String
        Public mcntFPcolBColor(24) As Color
        Public mcntFPcolFColor(24) As Color

        Public Event cntFkey_Down(ByVal e As Integer)

        Private ReadOnly mbtnKeys(12) As Button
        Private mintPage As Integer = 1

        Public Sub New()
            For intIdx As Integer = 1 To 12
                Dim intKey As Integer = intIdx
                mbtnKeys(intIdx) = New Button() With {.Name = "btnF" & intIdx, .TabStop = False}
                AddHandler mbtnKeys(intIdx).Click, Sub() cntFkey_Down_Chk(intKey)
                Controls.Add(mbtnKeys(intIdx))
            Next
            mcntFP_Init()
        End Sub

        Public Sub mcntFP_Init()
            For intIdx As Integer = 0 To 24
                mcntFPintF_FUNC(intIdx) = False
                mcntFPstrL_NAME(intIdx) = ""
                mcntFPstrB_NAME(intIdx) = ""
                mcntFPcolBColor(intIdx) = SystemColors.Control
                mcntFPcolFColor(intIdx) = SystemColors.ControlText
            Next
        End Sub

        Public Sub cntsubFP_Disp(ByVal intPage As Integer)
            mintPage = intPage
            Dim intWidth As Integer = Math.Max(ClientSize.Width \ 12, 1)
            For intIdx As Integer = 1 To 12
                Dim intKey As Integer = intIdx + (intPage - 1) * 12
                With mbtnKeys(intIdx)
                    .SetBounds((intIdx - 1) * intWidth, 0, intWidth, ClientSize.Height)
                    .Text = mcntFPstrL_NAME(intKey) & vbCrLf & mcntFPstrB_NAME(intKey)
                    .BackColor = mcntFPcolBColor(intKey)
                    .ForeColor = mcntFPcolFColor(intKey)
                    .Enabled = mcntFPintF_FUNC(intKey)
                End With
            Next
        End Sub

        ''' <summary>Key n of the page shown: n, or n + 12 while page 2 is shown.</summary>
        Public Sub cntFkey_Down_Chk(ByVal intKey As Integer)
            If intKey < 1 OrElse intKey > 12 Then Exit Sub
            intKey += (mintPage - 1) * 12
            If mcntFPintF_FUNC(intKey) Then RaiseEvent cntFkey_Down(intKey)
        End Sub
    End Class

End Namespace
