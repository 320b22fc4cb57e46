Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms as a user would: a fresh working folder holding a copy of the shipped
''' Data, frmMain as My.Forms creates it, and queued answers for the modal dialogs that open.
''' </summary>
Friend Module Ui
    Private ReadOnly Steps As New Queue(Of Action(Of Form))
    ''' <summary>Message box texts in the order they were answered.</summary>
    Friend ReadOnly Messages As New List(Of String)
    Private Unexpected As String

    ''' <summary>Makes a new working folder with a copy of Data and makes it current.</summary>
    Private Function NewWorkDir() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "MOManagerTests", Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "Data"))
        For Each f As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Data"))
            File.Copy(f, Path.Combine(dir, "Data", Path.GetFileName(f)))
        Next
        Environment.CurrentDirectory = dir
        Return dir
    End Function

    ''' <summary>Shows frmMain on a UI thread of its own, runs body, then closes every form.</summary>
    Friend Sub Run(body As Action(Of MOManager.frmMain), Optional prepare As Action = Nothing)
        Dim err As ExceptionDispatchInfo = Nothing
        Dim t As New Thread(
            Sub()
                Dim timer As New System.Windows.Forms.Timer With {.Interval = 30}
                AddHandler timer.Tick, AddressOf OnTick
                Dim dir As String = Nothing
                Try
                    dir = NewWorkDir()
                    If prepare IsNot Nothing Then prepare()
                    Steps.Clear() : Messages.Clear() : Unexpected = Nothing : StepError = Nothing
                    timer.Start()
                    Dim main As MOManager.frmMain = MOManager.My.MyProject.Forms.frmMain
                    main.Show()
                    Application.DoEvents()
                    body(main)
                    If StepError IsNot Nothing Then StepError.Throw()
                    Assert.Null(Unexpected)
                    Assert.Empty(Steps)
                Catch ex As Exception
                    err = If(StepError, ExceptionDispatchInfo.Capture(ex))
                Finally
                    timer.Dispose()
                    MOManager.My.MyProject.Forms.frmEdit = Nothing
                    MOManager.My.MyProject.Forms.frmMain = Nothing
                    If dir IsNot Nothing Then Directory.Delete(dir, True)
                End Try
            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        t.Join()
        If err IsNot Nothing Then err.Throw()
    End Sub

    ''' <summary>Queues one step for each modal dialog that is on top when its turn comes.</summary>
    Friend Sub Answer(ParamArray actions() As Action(Of Form))
        For Each a In actions
            Steps.Enqueue(a)
        Next
    End Sub

    ''' <summary>A step that notes a message box's text and closes it with the given button.</summary>
    Friend Function Box(result As DialogResult) As Action(Of Form)
        Return Sub(f)
                   Messages.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                   f.DialogResult = result
               End Sub
    End Function

    Private Waited As Integer
    ''' <summary>Dialogs whose step is queued or running; a step may pump messages without opening another.</summary>
    Private ReadOnly Busy As New HashSet(Of Form)
    Private StepError As ExceptionDispatchInfo

    Private Sub OnTick(sender As Object, e As EventArgs)
        Dim top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso f.DialogResult = DialogResult.None)
        If top Is Nothing OrElse Busy.Contains(top) Then Waited = 0 : Return
        If Steps.Count = 0 Then
            ' A dialog that no step answers would hang the test: note it and close it.
            Waited += 1
            If Waited > 100 Then
                Unexpected = top.Text
                top.DialogResult = DialogResult.Cancel
            End If
            Return
        End If
        Waited = 0
        ' The step runs outside this handler, so that the timer goes on answering the dialogs the
        ' step opens.
        Dim action As Action(Of Form) = Steps.Dequeue()
        Busy.Add(top)
        top.BeginInvoke(New Action(
            Sub()
                Try
                    action(top)
                Catch ex As Exception
                    If StepError Is Nothing Then StepError = ExceptionDispatchInfo.Capture(ex)
                    top.DialogResult = DialogResult.Cancel
                Finally
                    Busy.Remove(top)
                End Try
            End Sub))
    End Sub

    ''' <summary>Calls a private member of the program, as its own handlers do.</summary>
    Friend Function CallPrivate(target As Object, name As String, ParamArray args() As Object) As Object
        Return target.GetType.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, args)
    End Function

    ''' <summary>Adds a row, its values in column order, to a table of the working folder's Data.</summary>
    Friend Sub AddRow(file As String, ParamArray values() As Object)
        Dim table As DataTable = ReadData(file)
        table.Rows.Add(values)
        Using db As New MOManager.XMLDatabase.XmlDb(".\Data", file, Text.Encoding.UTF8)
            Assert.True(db.SaveAll(table))
        End Using
    End Sub

    ''' <summary>Does Windows' part of a right click on a grid row: raises RowContextMenuStripNeeded.</summary>
    Friend Sub RowMenu(grid As DataGridView, index As Integer)
        Dim e As Object = Activator.CreateInstance(GetType(DataGridViewRowContextMenuStripNeededEventArgs),
                                                   BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance, Nothing, {index}, Nothing)
        CallPrivate(grid, "OnRowContextMenuStripNeeded", e)
    End Sub

    ''' <summary>The grid row that lists the order.</summary>
    Friend Function RowOf(main As MOManager.frmMain, orderID As Integer) As Integer
        Return main.dgvMain.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("OrderID").Value) = orderID).Index
    End Function

    ''' <summary>
    ''' Holds a file of the working folder's Data open, so that the program cannot write it. The
    ''' returned action lets it go and puts its text back: Mono empties the file before it refuses.
    ''' </summary>
    Friend Function HoldOpen(file As String) As Action
        Dim name As String = Path.Combine("Data", file)
        Dim text As Byte() = IO.File.ReadAllBytes(name)
        Dim lock As New FileStream(name, FileMode.Open, FileAccess.Read, FileShare.Read)
        Return Sub()
                   lock.Dispose()
                   IO.File.WriteAllBytes(name, text)
               End Sub
    End Function

    ''' <summary>Reads a table of the working folder's Data as the program's XmlDb reads it.</summary>
    Friend Function ReadData(file As String) As DataTable
        Dim table As New DataTable
        Using db As New MOManager.XMLDatabase.XmlDb(".\Data", file, Text.Encoding.UTF8)
            Assert.True(db.SelectAll(table))
        End Using
        Return table
    End Function
End Module
