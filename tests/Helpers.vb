Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

' Forms, message boxes and the working folder are shared by the whole process: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers
    ''' <summary>
    ''' Runs action and gives every message box it shows the answer; returns their texts, one a
    ''' line, or "" if it showed none. Reads the text of Mono's message box form.
    ''' </summary>
    Function MessageOf(action As Action, Optional answer As DialogResult = DialogResult.OK) As String
        Dim texts As New List(Of String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   Dim field = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   If field IsNot Nothing Then
                                       texts.Add(CStr(field.GetValue(f)))
                                       f.DialogResult = answer
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Dispose()
        End Try
        Return String.Join(vbLf, texts)
    End Function

    ''' <summary>Calls a method that a program keeps to itself (an event handler, On... raisers).</summary>
    Function CallPrivate(target As Object, name As String, ParamArray args As Object()) As Object
        Dim t As Type = target.GetType()
        Do
            Dim m = t.GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
            If m IsNot Nothing Then Return m.Invoke(target, args)
            t = t.BaseType
        Loop
    End Function

    ''' <summary>A fresh empty folder, made the working folder, as the launchers make bin/.</summary>
    Function WorkIn(ParamArray folders As String()) As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "rodali-tests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        For Each f In folders
            IO.Directory.CreateDirectory(IO.Path.Combine(dir, f))
        Next
        Environment.CurrentDirectory = dir
        Return dir
    End Function
End Module
