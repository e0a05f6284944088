''' <summary>
''' Draws left and right level bars for an audio stream read through the BASS library, updated on
''' each timer tick. Settings arrive from a PropertyProxy: SetProxy copies its values once and then
''' follows its change events, marshalling them to the UI thread. The control's own setters drive
''' the timer and raise the control's PropertyChanged event, which is separate from the proxy's, so
''' copying a value in never loops back into the proxy.
''' </summary>
Friend Class LRMeterControl

    ''' <summary>
    ''' Last packed level from the library, with the left channel in the low 16 bits and the right
    ''' in the high 16 bits.
    ''' </summary>
    Private Level As Integer
    Public Event PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)

    Private proxy As PropertyProxy
    Private BassStreamValue As Integer

#Region "Property Changes"

    Public Property MeterEnabled As Boolean
        Get
            Return LRMeterTimer.Enabled
        End Get
        Set(value As Boolean)
            If value Then
                LRMeterTimer.Start()
            Else
                LRMeterTimer.Stop()
                ' Stopping also empties the bars, otherwise they would freeze at the last reading.
                ZeroMeters()
            End If
            OnPropertyChanged("MeterEnabled")
        End Set
    End Property

    Public Property BassStream As Integer
        Get
            Return BassStreamValue
        End Get
        Set(value As Integer)
            BassStreamValue = value
            OnPropertyChanged("BassStream")
        End Set
    End Property

    Public Property RefreshInterval As Integer
        Get
            Return LRMeterTimer.Interval
        End Get
        Set(value As Integer)
            LRMeterTimer.Interval = value
            OnPropertyChanged("RefreshInterval")
        End Set
    End Property
#End Region
#Region "Proxy"
    Public Sub SetProxy(ByVal proxy As PropertyProxy)
        Me.proxy = proxy
        AddHandler proxy.PropertyChanged, AddressOf ProxyPropertyChanged

        ' Colours go through the handler so the bar labels get their swapped colours as well as
        ' the control.
        ProxyPropertyChanged(proxy, New PropertyChangedEventArgs(NameOf(BackColor)))
        ProxyPropertyChanged(proxy, New PropertyChangedEventArgs(NameOf(ForeColor)))
        Font = proxy.Font
        BassStream = proxy.BassStream
        RefreshInterval = proxy.RefreshInterval
        ' Enabled last, so the timer starts only after the stream handle and interval are in
        ' place.
        MeterEnabled = proxy.MeterEnabled

    End Sub
    Private Function ProxyPropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
        If InvokeRequired Then
            Invoke(Function() ProxyPropertyChanged(sender, e))
            Return Nothing
        End If
        Select Case e.PropertyName
            Case NameOf(BackColor)
                BackColor = proxy.BackColor
                ' The bar colours are swapped: each bar's fill (its BackColor) takes the proxy
                ' ForeColor, and its text colour takes the proxy BackColor.
                lblLeftMeter.ForeColor = proxy.BackColor
                lblRightMeter.ForeColor = proxy.BackColor
            Case NameOf(ForeColor)
                ForeColor = proxy.ForeColor
                lblLeftMeter.BackColor = proxy.ForeColor
                lblRightMeter.BackColor = proxy.ForeColor
            Case NameOf(Font)
                Font = proxy.Font
            Case NameOf(Size)
                Size = proxy.Size
            Case NameOf(MeterEnabled)
                MeterEnabled = proxy.MeterEnabled
            Case NameOf(BassStream)
                BassStream = proxy.BassStream
            Case NameOf(RefreshInterval)
                RefreshInterval = proxy.RefreshInterval
        End Select
        Return Nothing
    End Function
#End Region
#Region "Methods"

    Private Sub OnPropertyChanged(ByVal propertyName As String)
        Select Case propertyName
            Case NameOf(Font)
            Case NameOf(Size)
        End Select
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
    Private Sub ZeroMeters()
        lblLeftMeter.Width = 0
        lblRightMeter.Width = 0
    End Sub

#End Region
#Region "Events"

    Private Sub LRMeterControl_Load(ByVal sender As Object,
                                    ByVal e As EventArgs) Handles Me.Load
        Un4seen.Bass.BassNet.Registration("support@vendor.example",
                                          "YOUR-BASS-REGISTRATION-KEY")
    End Sub
    Public Sub New()
        InitializeComponent()
        ' Double buffering with user painting keeps the bars from flickering when they are
        ' refreshed on every tick.
        SetStyle(ControlStyles.AllPaintingInWmPaint Or
                    ControlStyles.OptimizedDoubleBuffer Or
                    ControlStyles.UserPaint Or
                    ControlStyles.CacheText, True)
    End Sub

    Private Sub LRMeterTimer_Tick(ByVal sender As System.Object,
                                  ByVal e As System.EventArgs) Handles LRMeterTimer.Tick
        ' A handle of 0 means no stream is set, so both bars show empty.
        If BassStream = 0 Then
            lblLeftMeter.Width = 0
            lblRightMeter.Width = 0
        Else

            Level = Un4seen.Bass.Bass.BASS_ChannelGetLevel(BassStreamValue)
            ' -1 means the stream is not playing, or has ended, so the bars read it as silence.
            If Level = -1 Then Level = 0
            ' Each channel level runs from 0 to 32768 and is scaled to the panel width, truncated
            ' by Int; for example, a left level of 16384 in a 200-pixel panel gives a 100-pixel
            ' bar.
            lblLeftMeter.Width = Int((Un4seen.Bass.Utils.LowWord32(Level) / 32768) * panelLeftMeter.Width)
            lblRightMeter.Width = Int((Un4seen.Bass.Utils.HighWord32(Level) / 32768) * panelRightMeter.Width)
        End If
        ' Refresh repaints at once instead of waiting for the next paint message.
        lblLeftMeter.Refresh()
        lblRightMeter.Refresh()

    End Sub

    Private Sub panelLeftMeter_Resize(ByVal sender As System.Object,
                                      ByVal e As System.EventArgs) Handles panelLeftMeter.Resize
        ' Keeps the bar inset 2 pixels above and below inside its panel; the width is left to the
        ' timer.
        lblLeftMeter.Top = 2
        lblLeftMeter.Left = 0
        lblLeftMeter.Height = panelLeftMeter.Height - 4
    End Sub

    Private Sub panelRightMeter_Resize(ByVal sender As System.Object,
                                      ByVal e As System.EventArgs) Handles panelRightMeter.Resize
        lblRightMeter.Top = 2
        lblRightMeter.Left = 0
        lblRightMeter.Height = panelRightMeter.Height - 4
    End Sub

#End Region

End Class
