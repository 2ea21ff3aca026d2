Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the message boxes that an action shows, as a user closes them, and returns their texts.
''' </summary>
Friend Module MessageBoxes

    Function Answer(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                        texts.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                        box.Close()
                    Next
                End Sub
            timer.Start()
            action()
        End Using
        Return texts
    End Function

    ''' <summary>The value of an appSettings entry of SukebanChecker.exe.config beside the exe.</summary>
    Function Saved(ByVal key As String) As String
        Return XDocument.Load(ConfigPath).Descendants("add").Single(Function(a) a.@key = key).@value
    End Function

    ReadOnly Property ConfigPath As String
        Get
            Return IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Start).Assembly.Location), "SukebanChecker.exe.config")
        End Get
    End Property
End Module
