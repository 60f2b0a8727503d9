' Subscribes this control, as a progress-note observer, to the shared progress-note subject after
' a short asynchronous delay.
Option Explicit On

Imports ComPublic.Records.MediRecord
Imports ComPublic.Controls
Imports cspControls
Imports cspModCommon

Partial Public Class frmDoctorRecords
    Inherits UserControl
    Implements IDoctorRecord
    Implements IProgressNoteObserver

    Private Async Sub SubscribeObserver()
        ' Yields first so the caller continues before subscribing; as an Async Sub, callers cannot
        ' await completion.
        Await Task.Delay(1)
        _progressNoteSubject.Subscribe(Public_Main, Me)
    End Sub

    Private Delegate Sub docDelegate(sDt As DateTime, eDt As DateTime, ListKeyword As List(Of String))

End Class
