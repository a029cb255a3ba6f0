Friend Module Tekenen
    ' De werkelijke maximumafmetingen van de tekening zijn 130 x 130,
    ' dit ter compensatie van grote bewindingen in het plaatje
    Dim MaxX = 130
    ''' <summary>
    ''' Both axes run from 0 to 130 with y counting up from the bottom; each routine scales to the
    ''' picture size and flips y.
    ''' </summary>
    Dim MaxY = 130

    ' Delete picture's of tekeningen
    Sub WisAlles(ByVal Plaatje As System.Windows.Forms.PictureBox)
        Try
            Dim g As Graphics = Graphics.FromImage(Plaatje.Image)
            g.Clear(Color.White)
            g.Dispose()
        Catch
        End Try
    End Sub

    ' Tekent een Rechteckig vlak, coordinaten x, y, om getekend te worden in Plaatje
    Sub Rechthoek(ByVal Plaatje As System.Windows.Forms.PictureBox, _
                  ByVal x As Integer, ByVal y As Integer, _
                  ByVal width As Integer, ByVal height As Integer, ByVal borderwidth As Integer)
        Dim PicX = Plaatje.Width
        Dim PicY = Plaatje.Height
        x = (x * PicX) / MaxX
        ' The top edge is found by flipping: a picture 260 high with y 10 and height 20 gives
        ' (130-10-20)*260/130 = 200.
        y = (MaxY - y - height) * PicY / MaxY
        width = (width * PicX) / MaxX
        height = (height * PicY) / MaxY
        Dim g As Graphics = Graphics.FromImage(Plaatje.Image)
        Dim p As New Pen(Color.Black)
        Dim b As System.Drawing.Brush = System.Drawing.Brushes.Blue
        p.Width = borderwidth
        g.DrawRectangle(p, x, y, width, height)
        ' The pen straddles the outline, so insetting by half the border makes the fill cover only
        ' the interior.
        Dim r As New RectangleF(x + borderwidth / 2, y + borderwidth / 2, _
                                width - borderwidth, height - borderwidth)
        g.FillRectangle(b, r)
        p.Dispose()
        g.Dispose()
    End Sub

    ' Tekent een lijn, coordinaten x1, y1, x2, y2, om getekend te worden in Plaatje
    Sub Lijn(ByVal Plaatje As System.Windows.Forms.PictureBox, _
             ByVal x1 As Double, ByVal y1 As Double, _
             ByVal x2 As Double, ByVal y2 As Double)
        Dim PicX = Plaatje.Width
        Dim PicY = Plaatje.Height
        Dim fx1 As Single = x1 * PicX / MaxX
        Dim fy1 As Single = (MaxY - y1) * PicY / MaxY
        Dim fx2 As Single = x2 * PicX / MaxX
        Dim fy2 As Single = (MaxY - y2) * PicY / MaxY
        Dim p As New Pen(Color.Black, 1)
        Dim g As Graphics = Graphics.FromImage(Plaatje.Image)
        g.DrawLine(p, fx1, fy1, fx2, fy2)
        p.Dispose()
        g.Dispose()
    End Sub

    ' Schrijft een tekst, coordinaten x, y, Tekst in Plaatje
    Sub Tekst(ByVal Plaatje As System.Windows.Forms.PictureBox, _
              ByVal Tekst As String, _
              ByVal x As Double, _
              ByVal y As Double, _
              ByVal TekstHoogte As Integer)
        Dim PicX = Plaatje.Width
        Dim PicY = Plaatje.Height
        Dim fx As Single = x * PicX / MaxX
        ' DrawString puts the text's top-left corner here, so y marks the top of the text.
        Dim fy As Single = (MaxY - y) * PicY / MaxY
        Dim F As New FontFamily("Arial")
        ' The text height is in pixels and does not scale with the picture.
        Dim Ft As New Font(F, TekstHoogte, FontStyle.Regular, GraphicsUnit.Pixel)
        Dim G As Graphics = Graphics.FromImage(Plaatje.Image)
        G.DrawString(Tekst, Ft, System.Drawing.Brushes.Black, fx, fy)
        G.Dispose()
        Ft.Dispose()
        F.Dispose()
    End Sub

    ' Saved in the working folder, the WinCARD folder that the program writes its files to.
    Sub Bewaren(ByVal Plaatje As System.Windows.Forms.PictureBox)
        Plaatje.Image.Save(IO.Path.GetFullPath("myimage.jpg"), System.Drawing.Imaging.ImageFormat.Jpeg)
    End Sub

End Module
