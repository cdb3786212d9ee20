''' <summary>
''' 打印配置: prints the configured model and its configuration words (IndataConfig), one
''' "index=value" per line.
''' </summary>
Module PrintConfig
    ''' <summary>
    ''' Print and PrintPage share these fields. n is the next line to print and carries over from
    ''' page to page.
    ''' </summary>
    Private lines As List(Of String)
    Private n As Integer

    Sub Print()
        lines = New List(Of String)
        lines.Add(Common.ContrConfigName)
        For i = 0 To IndataConfig.Length - 1
            lines.Add(i & "=" & IndataConfig(i))
        Next
        ' Resetting n makes each print job start at the first line.
        n = 0
        Dim doc As New Printing.PrintDocument
        AddHandler doc.PrintPage, AddressOf PrintPage
        Dim dlg As New PrintDialog
        dlg.Document = doc
        Try
            If dlg.ShowDialog() = DialogResult.OK Then doc.Print()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs)
        Dim f As New Font("宋体", 10)
        Dim y As Single = e.MarginBounds.Top
        ' A page stops when the next line would cross the bottom margin.
        While n < lines.Count And y + f.GetHeight(e.Graphics) < e.MarginBounds.Bottom
            e.Graphics.DrawString(lines(n), f, Brushes.Black, e.MarginBounds.Left, y)
            y += f.GetHeight(e.Graphics)
            n += 1
        End While
        ' For example, 120 lines at 60 lines per page print as two pages.
        e.HasMorePages = n < lines.Count
    End Sub
End Module
