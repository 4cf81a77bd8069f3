Namespace My
    Partial Friend Class MyApplication
        ''' <summary>
        ''' Mono's web client completes a service call on the caller's synchronization context; a form's would wait for
        ''' the very UI thread the call blocks, so the program's forms get none.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Windows.Forms.WindowsFormsSynchronizationContext.AutoInstall = False
            Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
        End Sub
    End Class
End Namespace
