' A Windows Forms status bar with a user ID panel sized to its contents and a clock panel filling
' the remaining width. A one-second timer writes the current time into the clock panel on each
' tick, and every invalidation of the bar re-syncs both panels, taking the user ID from
' CommInfo.UserID. BackGroundColor and FontColor are kept in fields, pushed onto both panels and
' used by the DrawItem handler, which paints a panel's text in bold. Base layout properties are
' hidden from the property grid.
Imports System.ComponentModel

Public Class UserStatusBar
    Inherits StatusBar

    ''' <summary>
    ''' ColorPanel receives this bar in its constructor; both panels exist before the body of New
    ''' adds them to Panels.
    ''' </summary>
    Private UserIdPanel As New ColorPanel(Me)
    Private CurrentTimePanel As New ColorPanel(Me)

    Private UpdateTimer As New Timer

    Private _BackGroundColor As Color
    Private _FontColor As Color

    Public Sub New()

        MyBase.New()
        ' With On Error Resume Next, a failure in any setup step below is skipped silently and the
        ' remaining steps still run.
        On Error Resume Next
        UserIdPanel.AutoSize = StatusBarPanelAutoSize.Contents
        UserIdPanel.Text = ""
        ' Spring makes the clock panel take all the width the user ID panel, sized to its
        ' contents, leaves free.
        CurrentTimePanel.AutoSize = StatusBarPanelAutoSize.Spring
        CurrentTimePanel.Text = ""
        CurrentTimePanel.Alignment = HorizontalAlignment.Right
        Me.Panels.AddRange(New StatusBarPanel() {UserIdPanel, CurrentTimePanel})
        ' At 1000 ms the clock updates once a second from construction on, without a call to
        ' StartTimer.
        UpdateTimer.Interval = 1000
        UpdateTimer.Enabled = True
        InitializeComponent()

        Me.ShowPanels = True

        AddHandler UpdateTimer.Tick, AddressOf OnTick
    End Sub

    <Browsable(False)> _
    Public Overloads Property SizingGrip() As Boolean
        Get
            Return MyBase.SizingGrip
        End Get
        Set(ByVal Value As Boolean)
            MyBase.SizingGrip = Value
        End Set
    End Property

    <Browsable(False)> _
    Public Overloads Property ShowPanels() As Boolean
        Get
            Return MyBase.ShowPanels
        End Get
        Set(ByVal Value As Boolean)
            MyBase.ShowPanels = Value
        End Set
    End Property

    <Browsable(False)> _
    Public Overloads ReadOnly Property Panels() As StatusBar.StatusBarPanelCollection
        Get
            Return MyBase.Panels
        End Get
    End Property

    <DefaultValue("ユーザＩＤ"), Browsable(True), Description("ユーザＩＤを設定します")> _
    Public Property UserId() As String
        Get
            ' Reads the panel directly, so it returns whatever the last invalidation wrote from
            ' CommInfo.UserID.
            UserId = UserIdPanel.Text
        End Get
        Set(ByVal Value As String)
            UserIdPanel.Text = Value
        End Set
    End Property

    <DefaultValue("現在日時"), Browsable(True), Description("現在日時を設定します")> _
    Public Property CurrentTime() As String
        Get
            CurrentTime = CurrentTimePanel.Text
        End Get
        Set(ByVal Value As String)
            CurrentTimePanel.Text = Value
        End Set
    End Property

    <DefaultValue(3000), Browsable(True), Description("現在日時の更新間隔をミリ秒単位で設定します")> _
    Public Property Interval() As Integer
        Get
            Interval = UpdateTimer.Interval
        End Get
        Set(ByVal Value As Integer)
            UpdateTimer.Interval = Value
        End Set
    End Property

    <Browsable(True)> _
    Public Property BackGroundColor() As Color
        Get
            BackGroundColor = _BackGroundColor
        End Get
        Set(ByVal value As Color)
            _BackGroundColor = value
            UpdateColor()
            ' Refreshing the parent repaints the bar with the new colors; before the bar is placed
            ' on a form there is no parent and only the panels are updated.
            If Not Me.Parent Is Nothing Then
                Me.Parent.Refresh()
            End If
        End Set
    End Property

    <Browsable(True)> _
    Public Property FontColor() As Color
        Get
            FontColor = _FontColor
        End Get
        Set(ByVal value As Color)
            _FontColor = value
            UpdateColor()
            If Not Me.Parent Is Nothing Then
                Me.Parent.Refresh()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Copies both stored colors onto both panels; each color setter calls it after changing its
    ''' field, so the panels carry the current pair.
    ''' </summary>
    Private Sub UpdateColor()
        CurrentTimePanel.ForeColor = _FontColor
        UserIdPanel.ForeColor = _FontColor
        CurrentTimePanel.BackColor = _BackGroundColor
        UserIdPanel.BackColor = _BackGroundColor
    End Sub

    Public Sub StartTimer()
        UpdateTimer.Start()
    End Sub

    Public Sub StopTimer()
        UpdateTimer.Stop()
    End Sub

    Private Sub OnTick(ByVal Sender As Object, ByVal Args As System.EventArgs)
        ' Writes the time as year/month/day hours:minutes:seconds with a trailing space, through
        ' CurrentTime into the clock panel.
        CurrentTime = Now.ToString("yyyy/MM/dd HH:mm:ss ")
    End Sub

    Private Sub InitializeComponent()
        Me.SizingGrip = False
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The timer is disposed only on explicit disposal, which also ends ticks into a disposed
        ' control.
        If disposing Then UpdateTimer.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private Sub UserStatusBar_DrawItem(ByVal sender As Object, ByVal sbdevent As System.Windows.Forms.StatusBarDrawItemEventArgs) Handles MyBase.DrawItem
        Dim backColorBrush As System.Drawing.Brush
        backColorBrush = Nothing
        Dim fontBrush As System.Drawing.Brush = Nothing

        Dim boldFont, normalFont, DrawFont As System.Drawing.Font
        ' Fonts are created anew for every DrawItem event and disposed in Finally; DrawFont is
        ' always the bold one.
        boldFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        normalFont = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        DrawFont = boldFont

        Try
            Dim sfStringFormat As New System.Drawing.StringFormat
            sfStringFormat.Alignment = System.Drawing.StringAlignment.Near
            sfStringFormat.LineAlignment = System.Drawing.StringAlignment.Center
            sfStringFormat.FormatFlags = System.Drawing.StringFormatFlags.NoWrap
            fontBrush = New System.Drawing.SolidBrush(_FontColor)
            backColorBrush = New System.Drawing.SolidBrush(_BackGroundColor)
            ' Text is drawn with the stored font color inside the panel bounds, vertically
            ' centered and without wrapping.
            sbdevent.Graphics.DrawString(sbdevent.Panel.Text, DrawFont, fontBrush, New System.Drawing.RectangleF(sbdevent.Bounds.X, sbdevent.Bounds.Y, sbdevent.Bounds.Width, sbdevent.Bounds.Height), sfStringFormat)
            sfStringFormat.Dispose()
        Catch
        Finally
            ' This also runs when drawing throws, since the Catch swallows the error. Each brush
            ' is disposed only if it was created; the fonts always are.
            boldFont.Dispose()
            normalFont.Dispose()
            If fontBrush IsNot Nothing Then
                fontBrush.Dispose()
            End If
            If backColorBrush IsNot Nothing Then
                backColorBrush.Dispose()
            End If
        End Try
    End Sub

#Region "ステータスバー再描画時の処理"
    Private Sub UserStatusBar_Invalidated(ByVal sender As Object, ByVal e As System.Windows.Forms.InvalidateEventArgs) Handles MyBase.Invalidated
        ' Every invalidation replaces the user ID panel text with CommInfo.UserID, so a value set
        ' through UserId lasts only until the next repaint.
        ' Under Mono every assignment to a panel's Text invalidates the bar again, so only a
        ' changed user ID or time is assigned.
        If UserIdPanel.Text <> CommInfo.UserID Then UserIdPanel.Text = CommInfo.UserID
        Dim currentTimeText As String = Now.ToString("yyyy/MM/dd HH:mm:ss ")
        If CurrentTime <> currentTimeText Then CurrentTime = currentTimeText
    End Sub
#End Region

End Class
