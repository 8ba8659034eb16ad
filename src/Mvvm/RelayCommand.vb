Imports System
Imports System.Diagnostics
Imports System.Windows.Input
'***************************************************************************************************************************************
' A General class for implementing Commaand auto enable/disable functionality This class can be reused and be part of MVVM Light Toolkit
'***************************************************************************************************************************************
Namespace BrateNo.Mvvm
    ''' <summary>
    ''' A command that forwards Execute and CanExecute to delegates, casting the bound
    ''' CommandParameter to T.
    ''' </summary>
    Public Class RelayCommand(Of T)
        Implements ICommand

#Region "Fields"

        Private ReadOnly _execute As Action(Of T)
        Private ReadOnly _canExecute As Predicate(Of T)

#End Region

#Region "Constructors"

        ''' <summary>
        ''' Initializes a new instance of the <see cref="RelayCommand{T}"/> class and the command 
        ''' can always be executed.
        ''' </summary>
        ''' <param name="execute">The execution logic.</param>
        ''' <exception cref="ArgumentNullException">If the execute argument is null.</exception>
        Public Sub New(execute As Action(Of T))
            Me.New(execute, Nothing)
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the <see cref="RelayCommand{T}"/> class.
        ''' </summary>
        ''' <param name="execute">The execution logic.</param>
        ''' <param name="canExecute">The execution status logic.</param>
        ''' <exception cref="ArgumentNullException">If the execute argument is null.</exception>
        Public Sub New(execute As Action(Of T), canExecute As Predicate(Of T))
            ' The check happens at construction, so Execute never has to test _execute for null.
            If execute Is Nothing Then
                Throw New ArgumentNullException("execute")
            End If

            _execute = execute
            _canExecute = canExecute
        End Sub

#End Region

#Region "ICommand Members"

        <DebuggerStepThrough()> _
        Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
            ' CType turns a null parameter into the default of T, for example 0 for Integer. A
            ' parameter of an incompatible type throws InvalidCastException.
            Return If(_canExecute Is Nothing, True, _canExecute(CType(parameter, T)))
        End Function

        ''' <summary>
        ''' Occurs when changes occur that affect whether the command should execute.
        ''' </summary>
        Public Custom Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged
            AddHandler(value As EventHandler)
                ' Without a predicate the command is always enabled, so no handler is attached and
                ' requeries are skipped.
                If _canExecute IsNot Nothing Then
                    ' CommandManager holds these handlers only by weak reference, so a subscriber
                    ' must keep its own reference to go on receiving requeries.
                    AddHandler CommandManager.RequerySuggested, value
                End If
            End AddHandler
            RemoveHandler(value As EventHandler)
                If _canExecute IsNot Nothing Then
                    RemoveHandler CommandManager.RequerySuggested, value
                End If
            End RemoveHandler
            RaiseEvent(sender As Object, e As EventArgs)
                ' This asks WPF to requery every command in the application, not only this one.
                CommandManager.InvalidateRequerySuggested()
            End RaiseEvent
        End Event

        ''' <summary>
        ''' Executes the command.
        ''' </summary>
        Public Sub Execute(parameter As Object) Implements ICommand.Execute
            ' Same cast as CanExecute: a null parameter becomes the default of T.
            _execute(CType(parameter, T))
        End Sub

#End Region
    End Class

    ''' <summary>
    ''' A command whose sole purpose is to relay its functionality to other
    ''' objects by invoking delegates. The default return value for the CanExecute
    ''' method is 'true'.
    ''' </summary>
    Public Class RelayCommand
        Implements ICommand

#Region "Fields"

        ''' <summary>
        ''' In this variant both CanExecute and Execute ignore the CommandParameter.
        ''' </summary>
        Private ReadOnly _execute As Action
        Private ReadOnly _canExecute As Func(Of Boolean)

#End Region

#Region "Constructors"

        ''' <summary>
        ''' Initializes a new instance of the <see cref="RelayCommand"/> class and the command 
        ''' can always be executed.
        ''' </summary>
        ''' <param name="execute">The execution logic.</param>
        ''' <exception cref="ArgumentNullException">If the execute argument is null.</exception>
        Public Sub New(execute As Action)
            Me.New(execute, Nothing)
        End Sub

        ''' <summary>
        ''' Initializes a new instance of the <see cref="RelayCommand"/> class.
        ''' </summary>
        ''' <param name="execute">The execution logic.</param>
        ''' <param name="canExecute">The execution status logic.</param>
        ''' <exception cref="ArgumentNullException">If the execute argument is null.</exception>
        Public Sub New(execute As Action, canExecute As Func(Of Boolean))
            If execute Is Nothing Then
                Throw New ArgumentNullException("execute")
            End If

            _execute = execute
            _canExecute = canExecute
        End Sub

#End Region

#Region "ICommand Members"

        <DebuggerStepThrough()> _
        Public Function CanExecute(parameter As Object) As Boolean Implements ICommand.CanExecute
            ' With no predicate the command is always enabled.
            Return If(_canExecute Is Nothing, True, _canExecute())
        End Function

        ''' <summary>
        ''' Occurs when changes occur that affect whether the command should execute.
        ''' </summary>
        Public Custom Event CanExecuteChanged As EventHandler Implements ICommand.CanExecuteChanged
            AddHandler(value As EventHandler)
                ' As in the generic command, handlers are attached only when a predicate exists.
                If _canExecute IsNot Nothing Then
                    AddHandler CommandManager.RequerySuggested, value
                End If
            End AddHandler
            RemoveHandler(value As EventHandler)
                If _canExecute IsNot Nothing Then
                    RemoveHandler CommandManager.RequerySuggested, value
                End If
            End RemoveHandler
            RaiseEvent(sender As Object, e As EventArgs)
                CommandManager.InvalidateRequerySuggested()
            End RaiseEvent
        End Event

        ''' <summary>
        ''' Executes the command.
        ''' </summary>
        Public Sub Execute(parameter As Object) Implements ICommand.Execute
            _execute()
        End Sub

#End Region
    End Class
End Namespace
