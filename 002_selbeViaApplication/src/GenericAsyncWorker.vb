' Wraps a BackgroundWorker behind typed arguments, result and progress. A subclass assigns
' DoWorkFunction; BeginWork then runs it on a pool thread with DoWorkArguments. ReportProgress
' carries a P value in UserState, and the result comes back through DoneWorking. BackgroundWorker
' raises progress and completion on the synchronization context of the thread that called
' BeginWork.
Imports System.ComponentModel

''' <typeparam name="A">Dowork Arguments</typeparam>
''' <typeparam name="R">Dowork Return</typeparam>
''' <typeparam name="P">Progress Update Structure</typeparam>
Friend MustInherit Class GenericAsyncWorker(Of A, R, P)

    Private pDoWorkFunction As DoWorkDelegate
    Private pDoWorkArguments As A
    Private Worker As New BackgroundWorker

    Public Event DoneWorking(ByVal result As R)
    Public Event ProgressChanged(ByVal progress As P)
    Public Property DoWorkArguments As A
        Get
            Return pDoWorkArguments
        End Get
        Set(ByVal value As A)
            pDoWorkArguments = value
        End Set
    End Property

    Public Property DoWorkFunction As DoWorkDelegate
        Get
            Return pDoWorkFunction
        End Get
        Set(ByVal value As DoWorkDelegate)
            pDoWorkFunction = value
        End Set
    End Property

    Sub New(ByVal arguments As A)
        Me.Worker.WorkerReportsProgress = True
        Me.DoWorkArguments = arguments

        AddHandler Me.Worker.DoWork, AddressOf Worker_DoWork
        AddHandler Me.Worker.RunWorkerCompleted, AddressOf Worker_RunWorkerCompleted
        AddHandler Me.Worker.ProgressChanged, AddressOf Worker_ProgressChanged
    End Sub

    Public Sub BeginWork()

        ' Calling this again while a run is still active makes RunWorkerAsync throw
        ' InvalidOperationException.
        Worker.RunWorkerAsync(DoWorkArguments)
    End Sub

    Private Sub Worker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        Dim Arguments As A = e.Argument
        ' An unset DoWorkFunction throws here. That error, like any exception from the function,
        ' ends up in e.Error, so DoneWorking receives Nothing.
        e.Result = DoWorkFunction.Invoke(Arguments)
    End Sub

    Public Sub ReportProgress(ByVal Progress As P, Optional ByVal PercentComplete As Integer = 0)
        Worker.ReportProgress(PercentComplete, Progress)
    End Sub

    Private Sub Worker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)

        RaiseEvent ProgressChanged(e.UserState)

    End Sub

    Private Sub Worker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' When the work function threw, reading e.Result would rethrow its exception, so the
        ' failure is reported as no result.
        If e.Error IsNot Nothing Then
            RaiseEvent DoneWorking(Nothing)
        Else
            RaiseEvent DoneWorking(e.Result)
        End If
    End Sub


    Public Delegate Function DoWorkDelegate(ByVal arg As A) As R

End Class
