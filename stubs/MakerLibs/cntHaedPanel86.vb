' Stand-in for the maker's header panel (cntHaedPanel86): shows the ten texts of mcntHP_NAME.
Namespace cntHaedPanel86

    Public Class cntHeadPanel86
        Inherits UserControl

        Public mcntHP_NAME(9) As String

        Private ReadOnly mlblNames(9) As Label

        Public Sub New()
            For intIdx As Integer = 0 To 9
                mlblNames(intIdx) = New Label() With {.Name = "lblHP" & intIdx, .AutoSize = True}
                Controls.Add(mlblNames(intIdx))
            Next
            mlblNames(0).Font = New Font(Font.FontFamily, 16, FontStyle.Bold)
            mcntHP_Init()
        End Sub

        Public Sub mcntHP_Init()
            For intIdx As Integer = 0 To 9
                mcntHP_NAME(intIdx) = ""
            Next
        End Sub

        ''' <summary>The title on the first line; program id, version, store, terminal and operator on the second.</summary>
        Public Sub mcntHP_Disp()
            Dim intLeft As Integer = 8
            For intIdx As Integer = 0 To 9
                With mlblNames(intIdx)
                    .Text = mcntHP_NAME(intIdx)
                    If intIdx = 0 Then
                        .Location = New Point(8, 8)
                    Else
                        .Location = New Point(intLeft, 48)
                        intLeft += .PreferredWidth + 8
                    End If
                End With
            Next
        End Sub
    End Class

End Namespace
