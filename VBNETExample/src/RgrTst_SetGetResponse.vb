Public Class RgrTst_SetGetResponse

    ''' <summary>
    ''' One grid row per point; the user may add rows or delete them, and the edited rows are
    ''' read back as the array.
    ''' </summary>
    Public Property Response As ResponsePoints()
        Get
            Dim pts As New List(Of ResponsePoints)
            Dim pt As ResponsePoints
            For Each row As DataGridViewRow In dgvResponse.Rows
                If Not row.IsNewRow Then
                    pt.Freq = row.Cells(0).Value
                    pt.Corr = row.Cells(1).Value
                    pts.Add(pt)
                End If
            Next
            Return pts.ToArray
        End Get
        Set(value As ResponsePoints())
            dgvResponse.Rows.Clear()
            For Each pt As ResponsePoints In value
                dgvResponse.Rows.Add(pt.Freq, pt.Corr)
            Next
        End Set
    End Property

End Class
