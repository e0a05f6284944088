''' <summary>
''' The way in: a meter window whose settings all live in one PropertyProxy. Show opens HostForm on
''' a UI thread of its own; settings made before Show apply when the window opens, and those made
''' after it apply at once, from any thread.
''' </summary>
Public Class LRMeterWindow
    Private ReadOnly proxy As New PropertyProxy()
    Private ReadOnly setBeforeShow As New HashSet(Of String)
    Private form As HostForm
    Private uiThread As Thread

    Public Sub New()
        AddHandler proxy.PropertyChanged, AddressOf RememberSetting
    End Sub

    Public Property BackColor As Color
        Get
            Return proxy.BackColor
        End Get
        Set(ByVal value As Color)
            proxy.BackColor = value
        End Set
    End Property

    Public Property ForeColor As Color
        Get
            Return proxy.ForeColor
        End Get
        Set(ByVal value As Color)
            proxy.ForeColor = value
        End Set
    End Property

    Public Property Font As Font
        Get
            Return proxy.Font
        End Get
        Set(ByVal value As Font)
            proxy.Font = value
        End Set
    End Property

    Public Property Size As Size
        Get
            Return proxy.Size
        End Get
        Set(ByVal value As Size)
            proxy.Size = value
        End Set
    End Property

    Public Property BassStream As Integer
        Get
            Return proxy.BassStream
        End Get
        Set(ByVal value As Integer)
            proxy.BassStream = value
        End Set
    End Property

    Public Property RefreshInterval As Integer
        Get
            Return proxy.RefreshInterval
        End Get
        Set(ByVal value As Integer)
            proxy.RefreshInterval = value
        End Set
    End Property

    Public Property MeterEnabled As Boolean
        Get
            Return proxy.MeterEnabled
        End Get
        Set(ByVal value As Boolean)
            proxy.MeterEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' Opens the window at location on a new STA thread and returns once it is shown.
    ''' </summary>
    Public Sub Show(ByVal location As Point)
        Dim shown As New ManualResetEvent(False)
        uiThread = New Thread(Sub() RunWindow(location, shown))
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        shown.WaitOne()
    End Sub

    ''' <summary>
    ''' Closes the window from any thread, which ends its UI thread; called from another thread, it
    ''' waits for that end.
    ''' </summary>
    Public Sub Close()
        If form.InvokeRequired Then
            form.Invoke(New MethodInvoker(AddressOf form.Close))
            uiThread.Join()
        Else
            form.Close()
        End If
    End Sub

    Private Sub RememberSetting(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
        setBeforeShow.Add(e.PropertyName)
    End Sub

    Private Sub RunWindow(ByVal location As Point, ByVal shown As ManualResetEvent)
        RemoveHandler proxy.PropertyChanged, AddressOf RememberSetting
        form = New HostForm()
        ' What was not set takes the designer's values; the proxy's own RefreshInterval of 0 would
        ' make the timer throw. BassStream 0 and MeterEnabled False are the designer's values too.
        ' The meter draws the proxy's BackColor as the bars' text and its ForeColor as their fill,
        ' so the colours default to the window's background and the designer's bar fill.
        If Not setBeforeShow.Contains(PropertyProxy.PROPERTY_BACKCOLOR) Then proxy.BackColor = form.BackColor
        If Not setBeforeShow.Contains(PropertyProxy.PROPERTY_FORECOLOR) Then proxy.ForeColor = form.LRMeter.lblLeftMeter.BackColor
        If Not setBeforeShow.Contains(PropertyProxy.PROPERTY_FONT) Then proxy.Font = form.LRMeter.Font
        If Not setBeforeShow.Contains(PropertyProxy.PROPERTY_REFRESHINTERVAL) Then proxy.RefreshInterval = form.LRMeter.RefreshInterval
        If Not setBeforeShow.Contains(PropertyProxy.PROPERTY_SIZE) Then proxy.Size = form.Size
        form.SetProxy(proxy)
        form.Location = location
        AddHandler form.Shown, Sub() shown.Set()
        Application.Run(form)
    End Sub
End Class
