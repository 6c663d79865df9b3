Imports System.Reflection
Imports HTMLLiveView

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Reaches the program's forms through its own default instances (My.Forms), as the program does.
''' </summary>
Friend Module TestHelpers
    Public ReadOnly Property Forms As HTMLLiveView.My.MyProject.MyForms
        Get
            Return HTMLLiveView.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Disposes every default instance, moves to a new empty working directory and shows a fresh
    ''' main form, so that its Load reads that directory's ProgramSettings.txt.
    ''' </summary>
    Public Function StartProgram(Optional ByVal SettingsLines As String() = Nothing) As TabControlForm
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        Forms.TabControlForm = Nothing
        Forms.OptionsForm = Nothing
        Forms.ConsoleForm = Nothing
        Forms.AutoCompleteForm = Nothing
        Forms.TagListForm = Nothing
        Forms.HelpForm = Nothing
        Forms.AboutForm = Nothing
        Dim Dir As String = Path.Combine(Path.GetTempPath(), "htmlliveview-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Dir)
        Directory.SetCurrentDirectory(Dir)
        If SettingsLines IsNot Nothing Then File.WriteAllLines("ProgramSettings.txt", SettingsLines)
        Forms.TabControlForm.Show()
        Application.DoEvents()
        Return Forms.TabControlForm
    End Function

    ''' <summary>
    ''' Writes a file in the working directory and returns its full path.
    ''' </summary>
    Public Function MakeFile(ByVal Name As String, ByVal Text As String) As String
        Dim FullName As String = Path.Combine(Directory.GetCurrentDirectory(), Name)
        File.WriteAllText(FullName, Text)
        Return FullName
    End Function

    ''' <summary>
    ''' Calls a non-public method, such as a control's OnKeyPress, which raises the event the
    ''' program handles.
    ''' </summary>
    Public Function Raise(ByVal Target As Object, ByVal Name As String, ParamArray Args As Object()) As Object
        Dim Method As MethodInfo = Target.GetType().GetMethod(Name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        Return Method.Invoke(Target, Args)
    End Function

    ''' <summary>
    ''' Opens a modal dialog through Open and runs Act once it has loaded; Act must close it. Load
    ''' runs on every ShowDialog of the same instance.
    ''' </summary>
    Public Sub WhileModal(ByVal Dialog As Form, ByVal Open As Action, ByVal Act As Action)
        Dim OnLoad As EventHandler = Nothing
        OnLoad = Sub()
                     RemoveHandler Dialog.Load, OnLoad
                     Dialog.BeginInvoke(Act)
                 End Sub
        AddHandler Dialog.Load, OnLoad
        Open()
    End Sub
End Module
