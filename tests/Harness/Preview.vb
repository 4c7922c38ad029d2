''' <summary>
''' Queues a handler for the next print preview so that its document is rendered into memory and its
''' page count recorded, instead of the dialog waiting for a user.
''' </summary>
Friend Module Preview
    ''' <summary>The next print preview renders its document, adds the number of pages to pages and closes.</summary>
    Sub Render(pages As List(Of Integer))
        Modal.Drive(Of PrintPreviewDialog)(Sub(d)
                                               Try
                                                   Dim pc As New Drawing.Printing.PreviewPrintController
                                                   d.Document.PrintController = pc
                                                   d.Document.Print()
                                                   pages.Add(pc.GetPreviewPageInfo().Length)
                                               Finally
                                                   ' Closing in Finally keeps a test from hanging when
                                                   ' rendering throws.
                                                   d.DialogResult = DialogResult.OK
                                               End Try
                                           End Sub)
    End Sub
End Module
