''' <summary>
''' Keeps the form's size in step with a shared PropertyProxy and passes that proxy to the embedded
''' LRMeter, so both follow its changes.
''' </summary>
Friend Class HostForm
    Private proxy As PropertyProxy

#Region "Proxy"
    Friend Sub SetProxy(ByVal proxy As PropertyProxy)
        Me.proxy = proxy
        LRMeter.SetProxy(proxy)
        Size = proxy.Size
        AddHandler proxy.PropertyChanged, AddressOf PropertyChanged
    End Sub

    Private Function PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs)
        ' Setters may fire on another thread, so the handler re-runs itself on the UI thread.
        If InvokeRequired Then
            Invoke(Function() PropertyChanged(sender, e))
            Return Nothing
        End If
        Select Case e.PropertyName
            Case NameOf(Size)
                Size = proxy.Size
        End Select

        Return Nothing
    End Function
#End Region
End Class
