Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module TestSupport

    ''' <summary>Raises an event the way its control raises it itself, through the protected On... method.</summary>
    Sub Fire(ByVal source As Object, ByVal onMethod As String, ByVal e As EventArgs)
        source.GetType().GetMethod(onMethod, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(source, New Object() {e})
    End Sub

    Function NewTempFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Return folder & "\"
    End Function

    ''' <summary>Signs in on a fresh F_access, its files kept in a new temporary folder; returns the new folder.</summary>
    Function SignIn(ByVal user As String, ByVal pass As String) As String
        My.Forms.F_access = Nothing
        My.Forms.F_files = Nothing
        My.Forms.F_access.Show()
        drive_location = NewTempFolder()
        My.Forms.F_access.T_user.Text = user
        My.Forms.F_access.T_pass.Text = pass
        Fire(My.Forms.F_access.P_enter, "OnClick", EventArgs.Empty)
        Return drive_location & data_location
    End Function

    ''' <summary>Runs the action, closing each message box that it shows; returns how many it showed.</summary>
    Function MessageBoxesShownBy(ByVal action As Action) As Integer
        Dim boxes As New List(Of Form)
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                        If Not boxes.Contains(box) Then boxes.Add(box)
                                        box.Close()
                                    Next
                                End Sub
        closer.Start()
        Try
            action()
        Finally
            closer.Dispose()
        End Try
        Return boxes.Count
    End Function

    ''' <summary>Picks a file in F_files' file dialog.</summary>
    Sub AddFile(ByVal file As String)
        My.Forms.F_files.OpenFileDialog1.FileName = file
        Fire(My.Forms.F_files.OpenFileDialog1, "OnFileOk", New System.ComponentModel.CancelEventArgs())
    End Sub

End Module
