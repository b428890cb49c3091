''' <summary>
''' Draws circular progress rings straight onto a Panel. A gray arc shows the unfinished part, and a
''' left-to-right gradient arc runs clockwise from 12 o'clock for the finished part. Centered text
''' sits inside, with a small subtitle below it. Omitted options fall back to the Back_ fields,
''' which each call rewrites at its end, so both subs and every panel share one set of remembered
''' settings. BODrawProgress can animate from the last saved percentage; BODrawDoubleProgress adds a
''' thin second ring and never animates.
''' </summary>
Module MDL_RoundedProgressBar

    ''' <summary>
    ''' These fields hold the settings of the most recent call. Back_Percentage is where the next
    ''' BODrawProgress animation starts.
    ''' </summary>
    Private Back_BarColor1 As Color
    Private Back_Barcolor2 As Color
    Private Back_BarWidth As Integer
    Private Back_Percentage As Integer
    Private Back_Smoothlevel As Integer
    Private Back_Subtitle As String

    Public Sub BODrawProgress(ByVal DestPanel As Panel, ByVal Percentage As Integer, Optional ByVal BarColor1 As Color = Nothing, Optional ByVal BarColor2 As Color = Nothing, Optional ByVal BarWidth As Integer = 0, Optional ByVal Smoothlevel As Integer = 0, Optional ByVal SubTitle As String = "", Optional ByVal StattProzente As String = "")


        'Wenn die Parameter leer sind dan letzen wert nehmen der erhalten blieb
        If BarColor1 = Nothing Then BarColor1 = Back_BarColor1
        If BarColor2 = Nothing Then BarColor2 = Back_Barcolor2
        ' Integer and Color parameters compare to Nothing as 0 and Color.Empty, so those values
        ' count as "not given". Once a nonzero Smoothlevel is saved, passing 0 keeps the saved
        ' one.
        If BarWidth = Nothing Then BarWidth = Back_BarWidth
        If Smoothlevel = Nothing Then Smoothlevel = Back_Smoothlevel
        If SubTitle = "" Then SubTitle = Back_Subtitle

        'Wenn es noch immer leer ist, dan default werte einsetzten (beim erstenmal)
        If BarColor1 = Nothing Then BarColor1 = Color.Orange
        If BarColor2 = Nothing Then BarColor2 = Color.OrangeRed
        ' Smoothlevel and SubTitle get no default, so a first call that omits them draws without
        ' animation and with an empty subtitle.
        If BarWidth = Nothing Then BarWidth = 4

        'Falsche parameter abfangen
        If Percentage > 100 Then Percentage = 100
        If Percentage < 0 Then Percentage = 0

        'Erzeuge Grafikobjekt
        Dim TargetCanvas As Graphics = Graphics.FromHwnd(DestPanel.Handle)
        Dim rect As New Rectangle(0, 0, DestPanel.Width, DestPanel.Height)
        ' The ring's rectangle is inset by BarWidth on each side. For a 100 by 100 panel and
        ' BarWidth 4 it is (4, 4, 92, 92), and the pen, centered on it, stays inside the panel.
        Dim rectI As New Rectangle(BarWidth, BarWidth, DestPanel.Width - BarWidth - BarWidth, DestPanel.Height - BarWidth - BarWidth)
        ' Each percent is 3.6 degrees: 25 gives a 90 degree finished arc and leaves 270 degrees
        ' for the gray one.
        Dim Sweep As Single = CSng(3.6 * Percentage)
        Dim Sweep_remain As Single = 360 - Sweep

        ' Animation runs only for targets strictly between 0 and 100. A target of 0 or 100 is
        ' drawn at once.
        If Smoothlevel > 0 And Percentage <> 0 And Percentage <> 100 Then


            Using pen As New Pen(BarColor1, BarWidth)
                Using penBack As New Pen(Color.FromArgb(75, 75, 75), BarWidth)
                    If Percentage = 0 Then TargetCanvas.Clear(DestPanel.BackColor)
                    TargetCanvas.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    TargetCanvas.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    TargetCanvas.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                    TargetCanvas.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear

                    ' Counts down from the saved percentage to the new one, both included, one
                    ' frame per percent. Each frame sleeps Smoothlevel milliseconds, blocking the
                    ' calling thread; going from 40 to 35 takes 6 frames.
                    If Percentage < Back_Percentage Then
                        For I As Integer = Back_Percentage To Percentage Step -1
                            Sweep = CSng(3.6 * I)
                            Sweep_remain = 360 - Sweep

                            ' GDI+ angles run clockwise from 3 o'clock, so -90 is 12 o'clock. At
                            ' 25 percent the gradient arc spans -90 to 0, and the gray arc starts
                            ' at 0 for 270 degrees. Gray is drawn first so that, when the ring
                            ' shrinks, it covers the colored part beyond the new end.
                            TargetCanvas.DrawArc(penBack, rectI, Sweep - 90, Sweep_remain)
                            Dim path As New Drawing2D.GraphicsPath
                            path.AddArc(BarWidth, BarWidth, DestPanel.Width - BarWidth - BarWidth, DestPanel.Height - BarWidth - BarWidth, -90, Sweep)

                            ' The gradient spans the whole panel horizontally at angle 0, so an
                            ' arc's color depends on its x position: BarColor1 at the left,
                            ' BarColor2 at the right.
                            Dim LinBrush As New Drawing2D.LinearGradientBrush(rect, BarColor1, BarColor2, 0.0F)
                            Using pathPen As New Pen(LinBrush, BarWidth)
                                TargetCanvas.DrawPath(pathPen, path)
                            End Using
                            LinBrush.Dispose()
                            path.Dispose()
                            System.Threading.Thread.Sleep(Smoothlevel)
                        Next

                    Else
                        ' Counts up with both ends included, so an unchanged percentage still
                        ' draws one frame, and going from 20 to 23 draws 4.
                        For I As Integer = Back_Percentage To Percentage
                            Sweep = CSng(3.6 * I)
                            Sweep_remain = 360 - Sweep

                            TargetCanvas.DrawArc(penBack, rectI, Sweep - 90, Sweep_remain)
                            Dim path As New Drawing2D.GraphicsPath
                            path.AddArc(BarWidth, BarWidth, DestPanel.Width - BarWidth - BarWidth, DestPanel.Height - BarWidth - BarWidth, -90, Sweep)

                            Dim LinBrush As New Drawing2D.LinearGradientBrush(rect, BarColor1, BarColor2, 0.0F)
                            Using pathPen As New Pen(LinBrush, BarWidth)
                                TargetCanvas.DrawPath(pathPen, path)
                            End Using
                            LinBrush.Dispose()
                            path.Dispose()
                            System.Threading.Thread.Sleep(Smoothlevel)
                        Next

                    End If
                End Using
            End Using
        Else


            Using pen As New Pen(BarColor1, BarWidth)
                Using penBack As New Pen(Color.FromArgb(75, 75, 75), BarWidth)
                    ' At 0 or 100 the whole panel, text included, is cleared to its back color
                    ' before the single frame is drawn.
                    If Percentage = 0 Or Percentage = 100 Then TargetCanvas.Clear(DestPanel.BackColor)
                    TargetCanvas.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                    TargetCanvas.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                    TargetCanvas.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                    TargetCanvas.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear

                    TargetCanvas.DrawArc(penBack, rectI, Sweep - 90, Sweep_remain)
                    Dim path As New Drawing2D.GraphicsPath
                    path.AddArc(BarWidth, BarWidth, DestPanel.Width - BarWidth - BarWidth, DestPanel.Height - BarWidth - BarWidth, -90, Sweep)

                    Dim LinBrush As New Drawing2D.LinearGradientBrush(rect, BarColor1, BarColor2, 0.0F)
                    Using pathPen As New Pen(LinBrush, BarWidth)
                        TargetCanvas.DrawPath(pathPen, path)
                    End Using
                    LinBrush.Dispose()
                    path.Dispose()

                End Using
            End Using
        End If

        'Zeichnen der Prozentwert-Textausgabe
        Dim perText As String
        Dim Bild As Point
        Dim textSize As SizeF
        Dim dropdwnval As Integer
        'Wenn #, dann nicht zeichnen
        If StattProzente <> "#" Then
            'Wenn leer, dann Prozente
            If StattProzente = "" Then
                perText = Percentage.ToString & "%"
            Else
                'Falls es was anderes als Leer ist, dann das als Text zeichnen
                perText = StattProzente
            End If
            ' "nothing" is a special value: the text box is sized as if for "WWW" and blanked, but
            ' no text is drawn.
            If StattProzente <> "nothing" Then
                textSize = TargetCanvas.MeasureString(perText, DestPanel.Font)
            Else
                textSize = TargetCanvas.MeasureString("WWW", DestPanel.Font)
            End If
            dropdwnval = CInt(textSize.Height)
            ' Centers the text in the ring, then lifts it by a seventh of its height, so text 35
            ' pixels tall moves up 5 pixels.
            Bild = New Point(CInt(rectI.Left + rectI.Width / 2 - textSize.Width / 2), CInt(rectI.Top + rectI.Height / 2 - textSize.Height / 2) - CInt(dropdwnval / 7))
            Dim backBrush As New SolidBrush(DestPanel.BackColor)
            Dim foreBrush As New SolidBrush(DestPanel.ForeColor)
            ' A box 10 pixels wider on each side is filled with the back color first, which erases
            ' wider text left by an earlier call.
            TargetCanvas.FillRectangle(backBrush, New RectangleF(Bild.X - 10, Bild.Y, textSize.Width + 20, textSize.Height))
            If StattProzente <> "nothing" Then
                TargetCanvas.DrawString(perText, DestPanel.Font, foreBrush, Bild)
            End If
            ' The subtitle uses the panel's font face at a third of its size.
            Dim fntttl As Font = New Font(DestPanel.Font.Name, DestPanel.Font.Size / 3, FontStyle.Regular)

            Dim xTitle As Single = (DestPanel.Width - TargetCanvas.MeasureString(SubTitle, fntttl).Width) / 2


            ' The subtitle's blanking box reaches 20 pixels past the centered subtitle on both
            ' sides and starts 5 pixels above the main text's bottom edge.
            TargetCanvas.FillRectangle(backBrush, New RectangleF(xTitle - 20, Bild.Y + textSize.Height - 5, DestPanel.Width + 40 - xTitle * 2, TargetCanvas.MeasureString(SubTitle, fntttl).Height))
            TargetCanvas.DrawString(SubTitle, fntttl, foreBrush, New RectangleF(xTitle, Bild.Y + textSize.Height - 5, DestPanel.Width - xTitle * 2, TargetCanvas.MeasureString(SubTitle, fntttl).Height))
            fntttl.Dispose()
            foreBrush.Dispose()
            backBrush.Dispose()
        End If
        TargetCanvas.Dispose()
        ' The settings are saved only after drawing, so this call's percentage becomes the start
        ' of the next animation.
        Back_BarColor1 = BarColor1
        Back_Barcolor2 = BarColor2
        Back_BarWidth = BarWidth
        Back_Percentage = Percentage
        Back_Smoothlevel = Smoothlevel
        Back_Subtitle = SubTitle

    End Sub
    ''' <summary>
    ''' Draws the outer ring and text as BODrawProgress does, without animation, and leaves
    ''' Back_Smoothlevel untouched.
    ''' </summary>
    Public Sub BODrawDoubleProgress(ByVal DestPanel As Panel, ByVal Percentage As Integer, ByVal Percentage1 As Integer, Optional ByVal BarColor1 As Color = Nothing, Optional ByVal BarColor2 As Color = Nothing, Optional ByVal BarWidth As Integer = 0, Optional ByVal SubTitle As String = "", Optional ByVal StattProzente As String = "")


        'Wenn die Parameter leer sind dan letzen wert nehmen der erhalten blieb
        If BarColor1 = Nothing Then BarColor1 = Back_BarColor1
        If BarColor2 = Nothing Then BarColor2 = Back_Barcolor2
        If BarWidth = Nothing Then BarWidth = Back_BarWidth
        If SubTitle = "" Then SubTitle = Back_Subtitle

        'Wenn es noch immer leer ist, dan default werte einsetzten (beim erstenmal)
        If BarColor1 = Nothing Then BarColor1 = Color.Orange
        If BarColor2 = Nothing Then BarColor2 = Color.OrangeRed
        If BarWidth = Nothing Then BarWidth = 4

        'Falsche parameter abfangen
        If Percentage > 100 Then Percentage = 100
        If Percentage < 0 Then Percentage = 0

        'Erzeuge Grafikobjekt
        Dim MainBarWidth As Integer = BarWidth
        Dim TargetCanvas As Graphics = Graphics.FromHwnd(DestPanel.Handle)
        Dim rect As New Rectangle(0, 0, DestPanel.Width, DestPanel.Height)
        Dim rectI As New Rectangle(BarWidth, BarWidth, DestPanel.Width - BarWidth - BarWidth, DestPanel.Height - BarWidth - BarWidth)
        Dim Sweep As Single = CSng(3.6 * Percentage)
        Dim Sweep_remain As Single = 360 - Sweep


        Using pen As New Pen(BarColor1, BarWidth)
            Using penBack As New Pen(Color.FromArgb(75, 75, 75), BarWidth)
                If Percentage = 0 Or Percentage = 100 Then TargetCanvas.Clear(DestPanel.BackColor)
                TargetCanvas.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                TargetCanvas.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                TargetCanvas.PixelOffsetMode = Drawing2D.PixelOffsetMode.HighQuality
                TargetCanvas.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBilinear

                TargetCanvas.DrawArc(penBack, rectI, Sweep - 90, Sweep_remain)
                Dim path As New Drawing2D.GraphicsPath
                path.AddArc(BarWidth, BarWidth, DestPanel.Width - BarWidth - BarWidth, DestPanel.Height - BarWidth - BarWidth, -90, Sweep)

                Dim LinBrush As New Drawing2D.LinearGradientBrush(rect, BarColor1, BarColor2, 0.0F)
                Using pathPen As New Pen(LinBrush, BarWidth)
                    TargetCanvas.DrawPath(pathPen, path)
                End Using
                LinBrush.Dispose()
                path.Dispose()

            End Using
        End Using

        'Zeichnen der Prozentwert-Textausgabe
        Dim perText As String
        Dim Bild As Point
        Dim textSize As SizeF
        Dim dropdwnval As Integer
        'Wenn #, dann nicht zeichnen
        If StattProzente <> "#" Then
            'Wenn leer, dann Prozente
            If StattProzente = "" Then
                ' The text shows the main ring's Percentage, never Percentage1.
                perText = Percentage.ToString & "%"
            Else
                'Falls es was anderes als Leer ist, dann das als Text zeichnen
                perText = StattProzente
            End If
            If StattProzente <> "nothing" Then
                textSize = TargetCanvas.MeasureString(perText, DestPanel.Font)
            Else
                textSize = TargetCanvas.MeasureString("WWW", DestPanel.Font)
            End If
            dropdwnval = CInt(textSize.Height)
            Bild = New Point(CInt(rectI.Left + rectI.Width / 2 - textSize.Width / 2), CInt(rectI.Top + rectI.Height / 2 - textSize.Height / 2) - CInt(dropdwnval / 7))
            Dim backBrush As New SolidBrush(DestPanel.BackColor)
            Dim foreBrush As New SolidBrush(DestPanel.ForeColor)
            TargetCanvas.FillRectangle(backBrush, New RectangleF(Bild.X - 10, Bild.Y, textSize.Width + 20, textSize.Height))
            If StattProzente <> "nothing" Then
                TargetCanvas.DrawString(perText, DestPanel.Font, foreBrush, Bild)
            End If
            Dim fntttl As Font = New Font(DestPanel.Font.Name, DestPanel.Font.Size / 3, FontStyle.Regular)

            Dim xTitle As Single = (DestPanel.Width - TargetCanvas.MeasureString(SubTitle, fntttl).Width) / 2

            TargetCanvas.FillRectangle(backBrush, New RectangleF(xTitle - 20, Bild.Y + textSize.Height - 5, DestPanel.Width + 40 - xTitle * 2, TargetCanvas.MeasureString(SubTitle, fntttl).Height))
            TargetCanvas.DrawString(SubTitle, fntttl, foreBrush, New RectangleF(xTitle, Bild.Y + textSize.Height - 5, DestPanel.Width - xTitle * 2, TargetCanvas.MeasureString(SubTitle, fntttl).Height))
            fntttl.Dispose()
            foreBrush.Dispose()
            backBrush.Dispose()
        End If

        If Percentage1 > 100 Then Percentage1 = 100
        If Percentage1 < 0 Then Percentage1 = 0

        Sweep = CSng(3.6 * Percentage1)
        ' The second ring is a quarter as wide. CInt rounds half to even, so BarWidth 10 gives 2
        ' and BarWidth 4 gives 1.
        BarWidth = CInt(BarWidth / 4)


        'Erzeuge Grafikobjekt

        rectI = New Rectangle(BarWidth, BarWidth, DestPanel.Width - BarWidth - BarWidth, DestPanel.Height - BarWidth - BarWidth)

        ' This ring's rectangle is inset only by the quarter width, so the thin ring runs nearer
        ' the panel edge than the main ring. Its colors are fixed orange shades, whatever
        ' BarColor1 and BarColor2 are.
        Using pen As New Pen(Color.Orange, BarWidth)
            Using penBack As New Pen(Color.FromArgb(75, 75, 75), BarWidth)
                ' A full gray circle is drawn first, covering any longer arc an earlier call left,
                ' before the colored arc for Percentage1 goes on top.
                TargetCanvas.DrawArc(penBack, rectI, Sweep - 90, 360)
                Dim path As New Drawing2D.GraphicsPath
                path.AddArc(BarWidth, BarWidth, DestPanel.Width - BarWidth - BarWidth, DestPanel.Height - BarWidth - BarWidth, -90, Sweep)

                Dim LinBrush As New Drawing2D.LinearGradientBrush(rect, Color.Orange, Color.OrangeRed, 0.0F)
                Using pathPen As New Pen(LinBrush, BarWidth)
                    TargetCanvas.DrawPath(pathPen, path)
                End Using
                LinBrush.Dispose()
                path.Dispose()

            End Using
        End Using
        TargetCanvas.Dispose()

        Back_BarColor1 = BarColor1
        Back_Barcolor2 = BarColor2
        ' The main ring's width is stored, so a following call with BarWidth 0 reuses it.
        Back_BarWidth = MainBarWidth
        ' Back_Percentage gets the main ring's value, so a following BODrawProgress animates from
        ' it.
        Back_Percentage = Percentage
        Back_Subtitle = SubTitle

    End Sub

End Module
