Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Answers the modal dialogs that a test's click opens: each message box takes the next answer
''' (then OK) and its text is kept in Texts; any other modal form is handed to onForm.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly answers As Queue(Of DialogResult)
    Private ReadOnly onForm As Action(Of Form)
    Private ReadOnly seen As New List(Of Form)
    Private WithEvents Timer1 As New Timer With {.Interval = 50}

    Public Sub New(ByVal onForm As Action(Of Form), ByVal ParamArray answers() As DialogResult)
        Me.onForm = onForm
        Me.answers = New Queue(Of DialogResult)(answers)
        Timer1.Start()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f) Then
                seen.Add(f)
                If f.GetType().Name = "MessageBoxForm" Then
                    Texts.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    f.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
                Else
                    f.BeginInvoke(Sub() onForm(f))
                End If
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Timer1.Dispose()
    End Sub

    ''' <summary>The rows of a DoCpy list as "name>destination folder name>kind".</summary>
    Public Shared Function Rows(ByVal f As Form) As List(Of String)
        Return f.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)() _
            .Select(Function(i) i.Text & ">" & IO.Path.GetFileName(i.SubItems(1).Text) & ">" & i.SubItems(2).Text).ToList()
    End Function

    ''' <summary>Today's Log or ErrorLog file beside the program.</summary>
    Public Shared Function LogText(ByVal name As String) As String
        Dim path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Log", name & "_" & Now.ToString("yyyyMMdd") & ".log")
        Return If(IO.File.Exists(path), IO.File.ReadAllText(path), "")
    End Function

    ''' <summary>A new empty folder under the temp folder.</summary>
    Public Shared Function NewDir() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "ralleren-" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    ''' <summary>Writes a small file, creating its folder.</summary>
    Public Shared Sub Touch(ByVal path As String)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        IO.File.WriteAllText(path, IO.Path.GetFileName(path))
    End Sub
End Class
