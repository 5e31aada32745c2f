Option Explicit On

''' <summary>
''' Screen print ([Ctrl]+P): the form's image on one page of the default printer.
''' </summary>
Module basPrintForm

    ''' <summary>
    ''' Copies the form as it shows on the screen into a bitmap and prints it at the top left of the
    ''' page's margins, scaled down to fit them when it is larger.
    ''' </summary>
    Public Sub PrintForm(ByVal frmTarget As Form)

        Dim bmpForm As New Bitmap(frmTarget.Width, frmTarget.Height)
        Dim docPrint As New System.Drawing.Printing.PrintDocument

        Using g As Graphics = Graphics.FromImage(bmpForm)
            g.CopyFromScreen(frmTarget.Location, Point.Empty, frmTarget.Size)
        End Using

        docPrint.DocumentName = frmTarget.Text
        AddHandler docPrint.PrintPage,
            Sub(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs)
                ' The page is measured in hundredths of an inch, which is one pixel at 100 dpi.
                Dim dblScale As Double = Math.Min(1, Math.Min(e.MarginBounds.Width / bmpForm.Width, e.MarginBounds.Height / bmpForm.Height))
                e.Graphics.DrawImage(bmpForm, e.MarginBounds.Left, e.MarginBounds.Top, CInt(bmpForm.Width * dblScale), CInt(bmpForm.Height * dblScale))
            End Sub
        docPrint.Print()

        docPrint.Dispose()
        bmpForm.Dispose()

    End Sub

End Module
