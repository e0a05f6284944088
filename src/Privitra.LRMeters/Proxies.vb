''' <summary>
''' Holds the meter settings shared between the host form and the meter control and announces each
''' change by name. Every setter stores the value and raises PropertyChanged, even when the value is
''' unchanged, on whatever thread called it, so subscribers marshal to the UI thread themselves.
''' PropertyChangedEventArgs carries just the name, which is fixed at construction.
''' </summary>
Friend Class PropertyProxy
    ''' <summary>
    ''' These names must match the names the handlers compare against with NameOf, or a change is
    ''' silently ignored.
    ''' </summary>
    Friend Const PROPERTY_BACKCOLOR As String = "BackColor",
                  PROPERTY_FORECOLOR As String = "ForeColor",
                  PROPERTY_FONT As String = "Font",
                  PROPERTY_REFRESHINTERVAL As String = "RefreshInterval",
                  PROPERTY_BASSSTREAM As String = "BassStream",
                  PROPERTY_METERENABLED As String = "MeterEnabled",
                  PROPERTY_SIZE As String = "Size"


    ''' <summary>
    ''' Raised once per setter call, naming only the one property that was set.
    ''' </summary>
    Friend Event PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)

    'member variables, one for each property
    Private backColorValue As Color
    Private foreColorValue As Color
    Private fontValue As Font
    Private RefreshIntervalValue As Integer
    ''' <summary>
    ''' A stream handle of 0 means none, and the meter control draws empty bars for it.
    ''' </summary>
    Private BassStreamValue As Integer
    Private MeterEnabledValue As Boolean
    Private sizeValue As Size


    'properties
    Friend Property BackColor As Color
        Get
            Return Me.backColorValue
        End Get
        Set(ByVal value As Color)
            Me.backColorValue = value
            OnPropertyChanged(PROPERTY_BACKCOLOR)
        End Set
    End Property

    Friend Property ForeColor As Color
        Get
            Return Me.foreColorValue
        End Get
        Set(ByVal value As Color)
            Me.foreColorValue = value
            OnPropertyChanged(PROPERTY_FORECOLOR)
        End Set
    End Property

    Friend Property Font As Font
        Get
            Return fontValue
        End Get
        Set(ByVal value As Font)
            fontValue = value
            OnPropertyChanged(PROPERTY_FONT)
        End Set
    End Property

    Friend Property RefreshInterval As Integer
        Get
            Return RefreshIntervalValue
        End Get
        Set(ByVal value As Integer)
            RefreshIntervalValue = value
            OnPropertyChanged(PROPERTY_REFRESHINTERVAL)
        End Set
    End Property
    Friend Property BassStream As Integer
        Get
            Return BassStreamValue
        End Get
        Set(ByVal value As Integer)
            BassStreamValue = value
            OnPropertyChanged(PROPERTY_BASSSTREAM)
        End Set
    End Property


    Friend Property MeterEnabled As Boolean
        Get
            Return MeterEnabledValue
        End Get
        Set(ByVal value As Boolean)
            MeterEnabledValue = value
            OnPropertyChanged(PROPERTY_METERENABLED)
        End Set
    End Property

    Friend Property Size As Size
        Get
            Return sizeValue
        End Get
        Set(ByVal value As Size)
            ' Both the host form and the meter control react to this, each resizing itself.
            sizeValue = value
            OnPropertyChanged(PROPERTY_SIZE)
        End Set
    End Property

    ''' <summary>
    ''' Single raise point used by every setter.
    ''' </summary>
    Private Sub OnPropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class

Friend Class PropertyChangedEventArgs
    Private propertyNameValue As String

    Friend Sub New(ByVal propertyName As String)
        Me.PropertyName = propertyName
    End Sub

    Friend Property PropertyName() As String
        Get
            Return propertyNameValue
        End Get
        Private Set(ByVal value As String)
            propertyNameValue = value
        End Set
    End Property
End Class
