Namespace ObsatiaSPR

    ' Completion delegate of the ObsatiaSpr client's GetActivationDtlsCompleted event.
    Public Delegate Sub GetActivationDtlsCompletedEventHandler(ByVal sender As Object, ByVal e As GetActivationDtlsCompletedEventArgs)

End Namespace
