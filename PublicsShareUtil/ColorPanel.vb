''' <summary>
''' Extends a status bar panel so it can be drawn with its own font, text color and back color. The
''' constructor switches the panel to owner drawing and hooks the given status bar's DrawItem event.
''' That handler fires for every owner-drawn panel of the bar and paints only when the panel is this
''' one. Each property setter stores the value and refreshes the parent bar so the change shows at
''' once. An empty color or a Nothing font means the value from the draw event is used instead.
''' </summary>
Public Class ColorPanel
    Inherits StatusBarPanel '継承していくよ
    ''' <summary>
    ''' Nothing here and Color.Empty in the two fields below mean "not set", so sb_DrawItem falls
    ''' back to the status bar's own font and colors.
    ''' </summary>
    Private _font As Font = Nothing
    Private _foreColor As Color = Color.Empty
    Private _backColor As Color = Color.Empty
    Public Property font() As Font
        Get
            Return _font
        End Get
        Set(ByVal Value As Font)
            _font = Value
            '再描画すれば元からあった値も消えるよ 
            If Not Parent Is Nothing Then Parent.Refresh()
        End Set
    End Property
    Public Shadows Property ForeColor() As Color
        Get
            Return _foreColor
        End Get
        Set(ByVal Value As Color)
            _foreColor = Value
            '再描画すれば元からあった値も消えるよ 
            If Not Parent Is Nothing Then Parent.Refresh()
        End Set
    End Property
    Public Shadows Property BackColor() As Color
        Get
            Return _backColor
        End Get
        Set(ByVal Value As Color)
            _backColor = Value
            '再描画すれば元からあった値も消えるよ 
            If Not Parent Is Nothing Then Parent.Refresh()
        End Set
    End Property
    'フォームコードに追加するコード 
    Public Sub New(ByVal sb As StatusBar)
        ' Without OwnerDraw the bar paints the panel itself and never raises DrawItem for it.
        Style = StatusBarPanelStyle.OwnerDraw '描画を所有者に指定 
        ' The constructor does not add the panel to sb's Panels, so the caller must do that for
        ' the Equals(Me) test below to ever match.
        AddHandler sb.DrawItem, AddressOf sb_DrawItem
    End Sub

    'DrawItemイベントハンドラ 
    Private Sub sb_DrawItem(ByVal sender As Object, ByVal sbdevent As StatusBarDrawItemEventArgs)
        If sbdevent.Panel.Equals(Me) Then '上で指定したパネル? 
            '文字列タイプ 
            Dim sf As New StringFormat()
            ' The panel's HorizontalAlignment maps onto the string format; for example, Right
            ' becomes Far and draws the text flush against the right edge of the bounds.
            If Alignment = HorizontalAlignment.Left Then
                sf.Alignment = StringAlignment.Near
            ElseIf Alignment = HorizontalAlignment.Center Then
                sf.Alignment = StringAlignment.Center
            ElseIf Alignment = HorizontalAlignment.Right Then
                sf.Alignment = StringAlignment.Far
            End If
            ' The text is always centered vertically within the panel height, whatever the
            ' horizontal alignment.
            sf.LineAlignment = StringAlignment.Center

            '描画色 
            Dim fb As Brush
            If Not _foreColor.IsEmpty Then
                fb = New SolidBrush(_foreColor) 'Brushクラスの作成
            Else
                fb = New SolidBrush(sbdevent.ForeColor)
            End If
            '背景色 
            Dim bb As Brush
            If Not _backColor.IsEmpty Then
                bb = New SolidBrush(_backColor) 'Brushクラスの作成
            Else
                bb = New SolidBrush(sbdevent.BackColor)
            End If
            'フォント 
            Dim f As Font
            If Not _font Is Nothing Then
                f = _font
            Else
                f = sbdevent.Font
            End If
            '背景を描画 
            sbdevent.Graphics.FillRectangle(bb, sbdevent.Bounds)
            '文字列の描画 

            Dim r As New RectangleF(sbdevent.Bounds.X, _
                                     sbdevent.Bounds.Y, _
                                     sbdevent.Bounds.Width, _
                                     sbdevent.Bounds.Height)
            ' The integer Bounds are copied into a RectangleF, which keeps the text laid out
            ' inside the panel's area.
            sbdevent.Graphics.DrawString(Text, f, fb, r, sf)
            '後始末 
            fb.Dispose()
            bb.Dispose()
            sf.Dispose()
        End If
    End Sub
End Class
