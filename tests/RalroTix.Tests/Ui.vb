Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test on one UI thread, because the forms' default instances live there, and
''' answers the program's modal dialogs from a timer on that thread.
''' </summary>
Module Ui
    ''' <summary>
    ''' Jobs queued by Run and carried out one by one by the worker thread; Work is declared before
    ''' Worker because StartWorker reads it while the module is initialised.
    ''' </summary>
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly Worker As Thread = StartWorker()
    ''' <summary>
    ''' Set up once, when the module is first used, so the PATH change is made before any test
    ''' launches a file.
    ''' </summary>
    Private ReadOnly Launches As String = RecordingXdgOpen()

    Private Function StartWorker() As Thread
        ' The thread carries out queued jobs in order and waits while the queue is empty; it never
        ' ends, because nothing completes the queue.
        Dim t As New Thread(Sub()
                                For Each job As Action In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        ' Background, so the test host can exit while the thread waits; STA, which WinForms needs
        ' for its forms and common dialogs.
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Queues the test on the UI thread and blocks the calling thread until the test ends or two
    ''' minutes pass; a dialog left open with no Dialogs in scope is the usual cause of the timeout.
    ''' </summary>
    Sub Run(test As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             test()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("The test did not finish: a dialog may be waiting.")
        End Using
        ' Rethrows the test's own exception with its original stack trace, so xUnit reports the
        ' real failure.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Reads a non-public instance field by name, going up the base types, because GetField does
    ''' not return private fields declared on a base class.
    ''' </summary>
    Function Field(target As Object, name As String) As Object
        Dim type As Type = target.GetType()
        While type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic) Is Nothing
            type = type.BaseType
        End While
        Return type.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    ''' <summary>
    ''' Runs action and returns what it handed to xdg-open, which here is a script that only
    ''' records its argument.
    ''' </summary>
    Function Opened(action As Action) As String
        ' Deletes the last record so a missing launch returns "" rather than an older path.
        File.Delete(Launches)
        action()
        ' Polls for up to about ten seconds, because the file is written by a separate process.
        For wait As Integer = 1 To 100
            If File.Exists(Launches) Then Exit For
            Thread.Sleep(100)
        Next
        ' Waits a little longer so printf can finish writing before the file is read.
        Thread.Sleep(100)
        Return If(File.Exists(Launches), File.ReadAllText(Launches), "")
    End Function

    Private Function RecordingXdgOpen() As String
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        ' The script writes its first argument, with no newline, to "opened" in the same folder.
        File.WriteAllText(Path.Combine(folder, "xdg-open"), "#!/bin/sh" & vbLf & "printf %s ""$1"" > " & folder & "/opened" & vbLf)
        Process.Start("chmod", "+x " & folder & "/xdg-open").WaitForExit()
        ' Puts the folder first on PATH, so xdg-open is found here before any system copy.
        Environment.SetEnvironmentVariable("PATH", folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return Path.Combine(folder, "opened")
    End Function

    Sub Invoke(target As Object, name As String, ParamArray args As Object())
        ' Finds the method by name alone, so it can call private event handlers; the name must not
        ' be overloaded.
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Sub
End Module

''' <summary>
''' While it lives, closes each message box the program shows, keeping its text, and answers each
''' file or folder dialog with FilePath (or cancels it when FilePath is Nothing).
''' </summary>
Class Dialogs
    Implements IDisposable
    ''' <summary>
    ''' Text of each closed message box, in the order the boxes appeared.
    ''' </summary>
    Public ReadOnly Messages As New List(Of String)
    Public FilePath As String
    ''' <summary>
    ''' A WinForms timer fires on the UI thread and keeps firing inside a modal dialog's message
    ''' loop, which lets it answer dialogs the test is blocked on.
    ''' </summary>
    Private WithEvents Clock As New Windows.Forms.Timer With {.Interval = 50}

    Sub New(Optional path As String = Nothing)
        FilePath = path
        Clock.Start()
    End Sub

    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        ' Copies the open forms to a list first, because closing a form changes
        ' Application.OpenForms.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Message boxes and common dialogs are found by the names of the form classes the
            ' WinForms implementation creates for them, and their private fields are read by name.
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(Field(f, "msgbox_text")))
                f.Close()
            ElseIf f.GetType().Name = "DialogForm" Then
                Dim dialog As Object = Field(f, "owner")
                If FilePath Is Nothing Then
                    f.DialogResult = DialogResult.Cancel
                ElseIf TypeOf dialog Is FolderBrowserDialog Then
                    ' Sets the folder dialog's private selected path and then clicks its OK
                    ' button.
                    GetType(FolderBrowserDialog).GetField("selectedPath", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(dialog, FilePath)
                    CType(Field(dialog, "okButton"), Button).PerformClick()
                Else
                    ' Types the path into the file dialog's name box and clicks its open or save
                    ' button.
                    CType(Field(dialog, "fileNameComboBox"), Control).Text = FilePath
                    CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                End If
            End If
        Next
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        ' Disposing the timer stops it, so dialogs shown after the Using block are no longer
        ' answered.
        Clock.Dispose()
    End Sub
End Class
