' Stand-in for the VB6 Printer object of the Visual Basic PowerPacks, which are not to be had here.
' It keeps only what MainCR.PrintBT calls: Print lays out one line at the current position, each
' TAB(n) moving to column n in character widths of the current font; PaintPicture places a copy of an image;
' EndDoc prints what was laid out on the default printer through a PrintDocument.
Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
    Public Class Printer
        ''' <summary>One text run or picture, placed in hundredths of an inch from the top left.</summary>
        Private Class Piece
            Public Text As String
            Public Font As Font
            Public Picture As Image
            Public X, Y, Width, Height As Single
        End Class

        Private ReadOnly pieces As New List(Of Piece)
        Private currentX, currentY As Single

        Public Property FontName As String = "Courier New"
        Public Property FontSize As Single = 10
        Public Property FontBold As Boolean
        ''' <summary>The unit of PaintPicture's position: 3 is pixels, anything else twips.</summary>
        Public Property ScaleMode As Short = 1

        Public Sub Print(ByVal ParamArray args() As Object)
            Dim font As New Font(FontName, FontSize, If(FontBold, FontStyle.Bold, FontStyle.Regular))
            Dim charWidth As Single
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                g.PageUnit = GraphicsUnit.Point
                charWidth = g.MeasureString(New String("0"c, 10), font, PointF.Empty, StringFormat.GenericTypographic).Width * 10 / 72
            End Using
            Dim lineHeight As Single = font.GetHeight(100)
            For Each arg As Object In args
                If TypeOf arg Is TabInfo Then
                    Dim x As Single = (Math.Max(DirectCast(arg, TabInfo).Column, 1S) - 1) * charWidth
                    ' As in VB6, a column already passed moves on to the next line.
                    If x < currentX Then currentY += lineHeight
                    currentX = x
                Else
                    Dim text As String = CStr(arg)
                    pieces.Add(New Piece With {.Text = text, .Font = font, .X = currentX, .Y = currentY, .Height = lineHeight})
                    currentX += text.Length * charWidth
                End If
            Next
            currentX = 0
            currentY += lineHeight
        End Sub

        Public Sub PaintPicture(ByVal picture As Image, ByVal x As Single, ByVal y As Single)
            Dim perUnit As Single = If(ScaleMode = 3, 100.0F / 96, 100.0F / 1440)
            pieces.Add(New Piece With {.Picture = New Bitmap(picture), .X = x * perUnit, .Y = y * perUnit,
                                       .Width = picture.Width * 100.0F / 96, .Height = picture.Height * 100.0F / 96})
        End Sub

        ''' <summary>
        ''' Prints the laid-out pieces page by page: a piece that does not fit below a page's margin
        ''' starts the next page, so no line is cut in two.
        ''' </summary>
        Public Sub EndDoc()
            Dim pageTop As Single = 0
            Using doc As New PrintDocument()
                AddHandler doc.PrintPage,
                    Sub(sender As Object, e As PrintPageEventArgs)
                        Dim bottom As Single = pageTop + e.MarginBounds.Height
                        Dim nextTop As Single = -1
                        For Each p As Piece In pieces
                            If p.Y >= pageTop AndAlso (p.Y + p.Height <= bottom OrElse p.Y = pageTop) Then
                                Dim x As Single = e.MarginBounds.Left + p.X, y As Single = e.MarginBounds.Top + p.Y - pageTop
                                If p.Picture Is Nothing Then
                                    e.Graphics.DrawString(p.Text, p.Font, Brushes.Black, x, y, StringFormat.GenericTypographic)
                                Else
                                    e.Graphics.DrawImage(p.Picture, x, y, p.Width, p.Height)
                                End If
                            ElseIf p.Y > pageTop AndAlso (nextTop < 0 OrElse p.Y < nextTop) Then
                                nextTop = p.Y
                            End If
                        Next
                        e.HasMorePages = nextTop >= 0
                        pageTop = nextTop
                    End Sub
                doc.Print()
            End Using
            For Each p As Piece In pieces
                If p.Picture IsNot Nothing Then p.Picture.Dispose()
            Next
            pieces.Clear()
            currentX = 0
            currentY = 0
        End Sub
    End Class
End Namespace
