' WinForms under Mono wants one thread at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Namespace PelleDex.Tests

    ''' <summary>
    ''' Test aids: MsgBox is modal, so a WinForms timer answers every message box the action opens.
    ''' </summary>
    Public Module TestSupport

        Public Function CloseMessages(ByVal action As Action) As List(Of String)
            Return Answer(action, DialogResult.OK)
        End Function

        ''' <summary>
        ''' Runs action; each message box it opens is answered with result. Returns their texts.
        ''' </summary>
        Public Function Answer(ByVal action As Action, ByVal result As DialogResult) As List(Of String)
            Dim texts As New List(Of String)
            Dim known As New List(Of Form)
            For Each f As Form In Application.OpenForms
                known.Add(f)
            Next
            Dim timer As New Timer
            timer.Interval = 50
            AddHandler timer.Tick, Sub()
                                       For Each f As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
                                           If Not known.Contains(f) AndAlso f.GetType.FullName.Contains("MessageBox") AndAlso f.Visible Then
                                               texts.Add(MessageText(f))
                                               f.DialogResult = result
                                               f.Close()
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            Try
                action()
            Finally
                timer.Stop()
                timer.Dispose()
            End Try
            Return texts
        End Function

        Private Function MessageText(ByVal f As Form) As String
            Dim field = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If field IsNot Nothing Then Return CStr(field.GetValue(f))
            Return f.Text
        End Function

        ''' <summary>
        ''' A fresh empty folder for one test's files.
        ''' </summary>
        Public Function Dir() As String
            Dim path As String = IO.Path.Combine(IO.Path.GetTempPath, "pelledex-tests", Guid.NewGuid.ToString("N"))
            IO.Directory.CreateDirectory(path)
            Return path
        End Function

        ''' <summary>
        ''' A layer opened as File > Open makes it; given a display, added to its list.
        ''' </summary>
        Public Function Layer(ByVal file As String, ByVal kind As myDataItem.ObjectTypes, Optional ByVal display As OneDisplay = Nothing) As myDataItem
            Dim ok As Boolean
            Dim item As New myDataItem(file, True, kind, ok)
            Assert.True(ok, file)
            If display IsNot Nothing Then display.ListDisplay.Items.Add(item)
            Return item
        End Function

        Public Function Opened(ByVal file As String, ByVal kind As myDataItem.ObjectTypes) As Object
            Return Layer(file, kind).ItemData
        End Function

        ''' <summary>
        ''' Path of a file of tests/data, as copied beside the test assembly.
        ''' </summary>
        Public Function Data(ByVal name As String) As String
            Return IO.Path.Combine(IO.Path.GetDirectoryName(GetType(TestSupport).Assembly.Location), "data", name)
        End Function

    End Module

End Namespace
