' Stands in for a printer where none is installed: Mono prints only to a CUPS printer and, without one,
' refuses even a document's page settings. PagePrinter is the document that the grid stand-in's PrintGrid
' prints through (PrintParameters.PrintDocument): with a printer installed it prints there; with none, the
' pages that its PrintPage handlers draw (A4 at 100 dpi) are written as PNG files into the folder PRINT
' beside the program, one file a page.

Public Class PagePrinter
    Inherits PrintDocument

    ''' <summary>The margins and orientation of the pages, in hundredths of an inch as PageSettings has them.</summary>
    Public Shadows ReadOnly Property DefaultPageSettings As New PageSetup

    Public Shadows Sub Print()
        If PrinterSettings.InstalledPrinters.Count > 0 Then
            MyBase.DefaultPageSettings.Margins = DefaultPageSettings.Margins
            MyBase.DefaultPageSettings.Landscape = DefaultPageSettings.Landscape
            MyBase.Print()
            Return
        End If
        Dim folder = IO.Path.Combine(Application.StartupPath, "PRINT")
        IO.Directory.CreateDirectory(folder)
        Dim page = If(DefaultPageSettings.Landscape, New Rectangle(0, 0, 1169, 827), New Rectangle(0, 0, 827, 1169))
        Dim m = DefaultPageSettings.Margins
        Dim area As New Rectangle(m.Left, m.Top, page.Width - m.Left - m.Right, page.Height - m.Top - m.Bottom)
        Dim name = Now.ToString("yyyyMMdd-HHmmss-fff")
        Dim e As PrintPageEventArgs
        Dim n As Integer = 0
        Do
            n += 1
            Using b As New Bitmap(page.Width, page.Height)
                b.SetResolution(100, 100)
                Using g = Graphics.FromImage(b)
                    g.Clear(Color.White)
                    e = New PrintPageEventArgs(g, area, page, Nothing)
                    OnPrintPage(e)
                End Using
                b.Save(IO.Path.Combine(folder, name & "-" & n & ".png"), Imaging.ImageFormat.Png)
            End Using
        Loop While e.HasMorePages
    End Sub
End Class

''' <summary>A page set-up that needs no printer: margins and orientation.</summary>
Public Class PageSetup
    Public Property Margins As New Margins
    Public Property Landscape As Boolean
End Class
