<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shared set-up for the tests: copies of the stand-in game folder, the Analyser form started the
''' way the program starts it, and reflection for the private members that stand behind the
''' file and folder dialogs.
''' </summary>
Module TestSupport

    Public ReadOnly StubFolder As String = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "stubs")
    Public ReadOnly StubTechFile As String = System.IO.Path.Combine(StubFolder, "TechTree", "MasterTechList.tech")

    Public Function NewFolder() As String
        Dim strFolder As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "AnalyserTestRuns", Guid.NewGuid().ToString("N"))
        System.IO.Directory.CreateDirectory(strFolder)
        Return strFolder
    End Function

    ''' <summary>
    ''' A fresh copy of stubs/game, so that a test may write mods into it.
    ''' </summary>
    Public Function NewGameFolder() As String
        Dim strFolder As String = NewFolder()
        For Each strFile As String In System.IO.Directory.GetFiles(System.IO.Path.Combine(StubFolder, "game"))
            System.IO.File.Copy(strFile, System.IO.Path.Combine(strFolder, System.IO.Path.GetFileName(strFile)))
        Next
        Return strFolder
    End Function

    ''' <summary>
    ''' Starts the main window in a new current directory whose Analyser.ini names the game folder
    ''' (Nothing: no Analyser.ini), as at a start after that folder was chosen.
    ''' </summary>
    Public Function OpenAnalyser(ByVal strGameFolder As String) As Analyser
        System.IO.Directory.SetCurrentDirectory(NewFolder())
        If strGameFolder IsNot Nothing Then System.IO.File.WriteAllText("Analyser.ini", "SotSFolder=" & strGameFolder & vbCrLf)
        Dim objForm As New Analyser
        objForm.Show()
        Return objForm
    End Function

    Public Function GetField(ByVal objTarget As Object, ByVal strName As String) As Object
        Return objTarget.GetType().GetField(strName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(objTarget)
    End Function

    Public Sub SetField(ByVal objTarget As Object, ByVal strName As String, ByVal objValue As Object)
        objTarget.GetType().GetField(strName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(objTarget, objValue)
    End Sub

    Public Sub CallPrivate(ByVal objTarget As Object, ByVal strName As String)
        objTarget.GetType().GetMethod(strName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(objTarget, Nothing)
    End Sub

    ''' <summary>
    ''' The five tech tree tables, filled by TechTreeAnalyser from a .tech file.
    ''' </summary>
    Public Function ReadTechFile(ByVal strFile As String) As DataSet
        Dim objTables As New DataObjects
        Dim objDS As New DataSet
        objDS.Tables.Add(objTables.GetTechTreeDataTable)
        objDS.Tables.Add(objTables.GetAllowsDataTable)
        objDS.Tables.Add(objTables.GetStrategyDataTable)
        objDS.Tables.Add(objTables.GetShipDataTable)
        objDS.Tables.Add(objTables.GetRequiresDataTable)
        Return New TechTreeAnalyser().ProcessFile(New List(Of String)(System.IO.File.ReadAllLines(strFile)), objDS)
    End Function

End Module
