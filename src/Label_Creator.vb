' Renders each tab-separated label onto a copy of a background bitmap and saves one image file per
' label. The properties only store settings in private fields. The background comes from
' New_Base_Image (a solid BackColor fill at Width by Height) or from Load_Base_Image, and
' Load_Text_Image can supply a texture for the text. A base must be created or loaded and Labels
' must be set before Make_Images runs. For each label, Make_Images measures the text, works out
' its position and output width, draws an optional shadow and then the text, and encodes the
' result with the codec matching ImageFormat.
Imports System.Drawing.Imaging

Public Class Label_Creator
    Private strImageType As String
    Private baseImage, textImage, newImage As Bitmap
    Private arrLabels() As String
    Private labelfont As Font
    Private lngFontSize As Long = 12
    Private strFontName As String = "Arial"
    Private boolTransparency As Boolean
    Private lngMargin, lngVMargin As Integer
    Private labelAlignment As String
    Private vLabelAlignment As String
    Private lngWidth, lngHeight As Integer
    Private back_Color, font_Color As System.Drawing.Color
    Private strFilePrefix, strFileSuffix As String
    Private boolBold, boolUnderLine As Boolean
    Private boolShadow As Boolean
    Private shadowColor As System.Drawing.Color
    Private intShadowOffset As Integer = 1
    Private strDestination As String
    Private boolScaleFont As Boolean
    Private boolSmoothing As Boolean

    Property Labels() As String
        Get
            ' Labels is held as an array, and tabs are the separator both ways, so "OK" & vbTab &
            ' "Cancel" yields two labels and two output files.
            Return Join(arrLabels, vbTab)
        End Get
        Set(ByVal Value As String)
            arrLabels = Split(Value, vbTab)
        End Set
    End Property
    Property FontName() As String
        Get
            Return (strFontName)
        End Get
        Set(ByVal Value As String)
            strFontName = Value
        End Set
    End Property
    Property FontColor() As String
        Get
            ' Colours are exchanged as HTML notation, so the setter accepts forms such as
            ' "#FF0000" or "Red", and the getter returns a named colour or a #RRGGBB string.
            Return System.Drawing.ColorTranslator.ToHtml(font_Color)
        End Get
        Set(ByVal Value As String)
            font_Color = System.Drawing.ColorTranslator.FromHtml(Value)
        End Set

    End Property
    Property BackColor() As String
        Get
            Return System.Drawing.ColorTranslator.ToHtml(back_Color)
        End Get
        Set(ByVal Value As String)
            back_Color = System.Drawing.ColorTranslator.FromHtml(Value)
        End Set
    End Property
    Property Width() As Long
        Get
            Return (lngWidth)
        End Get
        Set(ByVal Value As Long)
            lngWidth = Value
        End Set
    End Property
    Property Height() As Long
        Get
            Return (lngHeight)
        End Get
        Set(ByVal Value As Long)
            lngHeight = Value
        End Set
    End Property
    Property FontSize() As Long
        Get
            Return lngFontSize
        End Get
        Set(ByVal Value As Long)
            lngFontSize = Value
        End Set
    End Property
    Property ImageFormat() As String
        Get
            Return (strImageType)
        End Get
        Set(ByVal Value As String)
            strImageType = Value
        End Set
    End Property
    Property Transparency() As Boolean
        Get
            Return (boolTransparency)
        End Get
        Set(ByVal Value As Boolean)
            boolTransparency = Value
        End Set
    End Property
    Property Destination() As String
        Get
            Return (strDestination)
        End Get
        Set(ByVal Value As String)
            ' Make_Images joins Destination directly onto the file name, so it must end in the
            ' platform's directory separator. An empty value becomes that separator alone.
            If Right(Value, 1) <> IO.Path.DirectorySeparatorChar Then
                strDestination = Value & IO.Path.DirectorySeparatorChar
            Else
                strDestination = Value
            End If
        End Set
    End Property
    Property FilePrefix() As String
        Get
            Return (strFilePrefix)
        End Get
        Set(ByVal Value As String)
            strFilePrefix = Value
        End Set
    End Property
    Property FileSuffix() As String
        Get
            Return (strFileSuffix)
        End Get
        Set(ByVal Value As String)
            strFileSuffix = Value
        End Set
    End Property
    Property ScaleToFont() As Boolean
        Get
            Return boolScaleFont
        End Get
        Set(ByVal Value As Boolean)
            boolScaleFont = Value
        End Set
    End Property
    Property Smoothing() As Boolean
        Get
            Return boolSmoothing
        End Get
        Set(ByVal value As Boolean)
            boolSmoothing = value
        End Set
    End Property
    Property Bold() As Boolean
        Get
            Return boolBold
        End Get
        Set(ByVal Value As Boolean)
            boolBold = Value
        End Set
    End Property
    Property Shadowed() As Boolean
        Get
            Return (boolShadow)
        End Get
        Set(ByVal Value As Boolean)
            boolShadow = Value
        End Set
    End Property
    Property ShadowedColor() As String
        Get
            Return System.Drawing.ColorTranslator.ToHtml(shadowColor)
        End Get
        Set(ByVal Value As String)
            shadowColor = System.Drawing.ColorTranslator.FromHtml(Value)
        End Set
    End Property
    Property ShadowOffset() As Integer
        Get
            Return (intShadowOffset)
        End Get
        Set(ByVal Value As Integer)
            intShadowOffset = Value
        End Set
    End Property
    Property Underline() As Boolean
        Get
            Return (boolUnderLine)
        End Get
        Set(ByVal Value As Boolean)
            boolUnderLine = Value
        End Set
    End Property
    Property Alignment() As String
        Get
            Return labelAlignment
        End Get
        Set(ByVal Value As String)
            labelAlignment = Value
        End Set
    End Property
    Property VerticalAlignment() As String
        Get
            Return vLabelAlignment
        End Get
        Set(ByVal Value As String)
            vLabelAlignment = Value
        End Set
    End Property
    Property Margin() As Integer
        Get
            Return (lngMargin)
        End Get
        Set(ByVal Value As Integer)
            lngMargin = Value
        End Set
    End Property
    Property VerticalMargin() As Integer
        Get
            Return (lngVMargin)
        End Get
        Set(ByVal Value As Integer)
            lngVMargin = Value
        End Set
    End Property

    Public Sub New()
        ' These defaults matter only for New_Base_Image; Make_Images sizes its output from the
        ' base bitmap itself.
        lngWidth = 100
        lngHeight = 40
    End Sub
    ''' <summary>
    ''' Replaces any earlier base with a new bitmap of Width by Height filled with BackColor; it
    ''' returns no value.
    ''' </summary>
    Public Function New_Base_Image()
        Dim base_br As System.Drawing.Brush = New SolidBrush(back_Color)
        Dim base_gfx As Graphics
        baseImage = New Bitmap(lngWidth, lngHeight)
        base_gfx = Graphics.FromImage(baseImage)
        base_gfx.FillRectangle(base_br, 0, 0, lngWidth, lngHeight)
        base_gfx.Save()
        base_gfx.Dispose()
        base_br.Dispose()
        base_br = Nothing
        base_gfx = Nothing
    End Function

    ''' <summary>
    ''' Once loaded, this bitmap fills the text through a TextureBrush in place of FontColor, and it
    ''' stays in use for every later Make_Images call.
    ''' </summary>
    Public Function Load_Text_Image(ByVal strFileName As String)
        textImage = New Bitmap(strFileName)
    End Function

    Public Function Load_Base_Image(ByVal strFileName As String)
        ' A loaded base keeps its own size, so Width and Height have no effect on the output after
        ' this call.
        baseImage = New Bitmap(strFileName)
    End Function

    Public Function Make_Images()
        Dim txt_gfx As Graphics
        Dim c_br As System.Drawing.Brush
        Dim sh_br As New SolidBrush(shadowColor)
        Dim lngStringHeight As Long
        Dim lngPosv As Long
        Dim lngPos As Integer
        Dim y, z As Integer
        Dim lngLabelWidth As Integer
        Dim encParams As EncoderParameters
        Dim imageEncoder As ImageCodecInfo = Nothing
        Dim txtFmt As StringFormat = New StringFormat()
        Dim txtSize As SizeF

        If IsNothing(textImage) Then
            c_br = New SolidBrush(font_Color)
        Else
            c_br = New TextureBrush(textImage)
        End If

        Dim fnt_style As System.Drawing.FontStyle = FontStyle.Regular
        ' Bold and Underline are flags, so each adds to the combined style.
        If boolBold Then fnt_style += FontStyle.Bold
        If boolUnderLine Then fnt_style += FontStyle.Underline

        ' The Long size becomes the Font's em size in its default unit of points.
        Dim txt_font As New System.Drawing.Font(strFontName, lngFontSize, fnt_style)

        'set the text alignment
        txtFmt.Alignment = StringAlignment.Center
        ' Centering on both axes makes the point passed to DrawString the middle of the text,
        ' which is why the positions below are computed as midpoints.
        txtFmt.LineAlignment = StringAlignment.Center

        'locate the encoder object for the selected image format
        Dim codecs() As ImageCodecInfo = ImageCodecInfo.GetImageEncoders()
        For y = 0 To codecs.Length - 1
            ' The match is on MIME type, so ImageFormat must be the subtype, e.g. "png" for
            ' "image/png"; "jpg" does not match "image/jpeg" and leaves imageEncoder as Nothing.
            If codecs(y).MimeType = "image/" & strImageType Then
                imageEncoder = codecs(y)
                Exit For
            End If
        Next
        ' Requests maximum quality and 24-bit colour depth; the same parameter set is reused for
        ' every label.
        encParams = New EncoderParameters(2)
        encParams.Param(0) = New EncoderParameter(System.Drawing.Imaging.Encoder.Quality, 100)
        encParams.Param(1) = New EncoderParameter(System.Drawing.Imaging.Encoder.ColorDepth, 24)

        'loop through each label
        For z = 0 To UBound(arrLabels)

            ' This first copy exists only to obtain a Graphics for MeasureString and is disposed
            ' again before the real output is drawn.
            newImage = New Bitmap(baseImage, baseImage.Width, baseImage.Height)
            txt_gfx = Graphics.FromImage(newImage)

            'get size of string
            txtSize = txt_gfx.MeasureString(arrLabels(z), txt_font)
            lngStringHeight = txtSize.Height

            ' Top places the text's middle at VerticalMargin plus half its height, so with margin
            ' 4 and height 18 the centre is 13 and the text spans 4 to 22. Any other value keeps
            ' the previous label's position, or 0 for the first label.
            If vLabelAlignment = "Center" Then
                ' Dividing gives a Double that is rounded when assigned, so a height of 41 gives
                ' 20.5 and is stored as 20.
                lngPosv = baseImage.Height / 2
            ElseIf vLabelAlignment = "Top" Then
                lngPosv = lngVMargin + (lngStringHeight / 2)
            End If

            'See if we are scaling the label image to the size of the string
            If labelAlignment = "Center" Then
                lngLabelWidth = baseImage.Width
                lngPos = baseImage.Width / 2
            Else
                If boolScaleFont = True Then
                    lngLabelWidth = txtSize.Width + lngMargin * 2
                Else
                    lngLabelWidth = baseImage.Width
                End If
                'set the text alignment - the image will already be positioned using the current settings
                If labelAlignment = "Left" Then
                    lngPos = CInt(txtSize.Width / 2) + lngMargin
                ElseIf labelAlignment = "Right" Then
                    lngPos = lngLabelWidth - (CInt(txtSize.Width / 2) + lngMargin)
                End If
            End If
            txt_gfx.Dispose()
            newImage.Dispose()

            ' This Bitmap constructor stretches the base to the computed label width, which can
            ' differ from the base width when ScaleToFont is on.
            newImage = New Bitmap(baseImage, lngLabelWidth, baseImage.Height)

            txt_gfx = Graphics.FromImage(newImage)

            'swap image to handle string measuring for scaling
            txt_gfx.DrawImage(baseImage, 0, 0, baseImage.Width, baseImage.Height)

            'Set smoothing options
            If boolSmoothing Then
                ' The smoothed branch anti-aliases the glyphs. The other branch draws hard one-bit
                ' edges, so edge pixels stay either text or background colour, which the
                ' transparency step relies on.
                txt_gfx.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
                txt_gfx.SmoothingMode = Drawing.Drawing2D.SmoothingMode.HighQuality
            Else
                txt_gfx.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                txt_gfx.SmoothingMode = Drawing.Drawing2D.SmoothingMode.None
            End If

            'Draw shadow if specified
            If boolShadow Then
                ' The shadow is drawn first so the text covers it, shifted by ShadowOffset on both
                ' axes; a positive offset moves it down and right.
                txt_gfx.DrawString(Trim(arrLabels(z)), txt_font, sh_br, lngPos + intShadowOffset, lngPosv + intShadowOffset, txtFmt)
            End If
            'Draw the text
            txt_gfx.DrawString(Trim(arrLabels(z)), txt_font, c_br, lngPos, lngPosv, txtFmt)

            'make the background color pixels of the new image transparent
            If boolTransparency Then
                ' The pixel at (1,1) is taken as the background colour, and every pixel of exactly
                ' that colour becomes transparent, including any inside the text.
                newImage.MakeTransparent(newImage.GetPixel(1, 1))
            End If
            'save the new general message image
            newImage.Save(strDestination & strFilePrefix & PrepFileName(arrLabels(z)) & strFileSuffix & "." & strImageType, imageEncoder, encParams)
            txt_gfx.Dispose()
            newImage.Dispose()
        Next
        ' The font and brushes are shared by every label, so they are released only after the loop
        ' ends.
        txt_font.Dispose()
        c_br.Dispose()
        sh_br.Dispose()
        fnt_style = Nothing
        imageEncoder = Nothing
        c_br = Nothing
        sh_br = Nothing
        txtFmt = Nothing
        txt_gfx = Nothing
    End Function

    ''' <summary>
    ''' Turns a label into a file name part by replacing path separators, wildcard and reserved
    ''' characters, quotes, '#' and '&amp;' with underscores, trimming outer spaces after each step.
    ''' Without an As clause it returns Object, which the caller concatenates as a string.
    ''' </summary>
    Private Function PrepFileName(ByVal strFileName As String)
        PrepFileName = Trim(Replace(strFileName, "/", "_"))
        PrepFileName = Trim(Replace(PrepFileName, "\", "_"))
        PrepFileName = Trim(Replace(PrepFileName, "<", "_"))
        PrepFileName = Trim(Replace(PrepFileName, ">", "_"))
        PrepFileName = Trim(Replace(PrepFileName, "*", "_"))
        PrepFileName = Trim(Replace(PrepFileName, "?", "_"))
        PrepFileName = Trim(Replace(PrepFileName, "|", "_"))
        PrepFileName = Trim(Replace(PrepFileName, """", "_"))
        PrepFileName = Trim(Replace(PrepFileName, ":", "_"))
        PrepFileName = Trim(Replace(PrepFileName, "#", "_"))
        PrepFileName = Trim(Replace(PrepFileName, "&", "_"))
    End Function

End Class
