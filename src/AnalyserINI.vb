''' <summary>
''' Settings shared by Analyser and Output. The chosen SotS folder is kept in Analyser.ini as a
''' line "SotSFolder=folder": read from the current directory when made, written to the EXE
''' location when the program closes.
''' </summary>
Public Class AnalyserINI

    Private Const INIFileName As String = "Analyser.ini"
    Private Const SotSFolderKey As String = "SotSFolder="

    Private m_strSotSFolder As String = ""
    Private m_strEXELocation As String = ""

    Public Sub New()
        If Not System.IO.File.Exists(INIFileName) Then Exit Sub

        For Each strLine As String In System.IO.File.ReadAllLines(INIFileName)
            If strLine.StartsWith(SotSFolderKey) Then
                m_strSotSFolder = strLine.Substring(SotSFolderKey.Length).Trim
            End If
        Next
    End Sub

    Public Property SotSFolder() As String
        Get
            Return m_strSotSFolder
        End Get
        Set(ByVal value As String)
            m_strSotSFolder = value
        End Set
    End Property

    ''' <summary>
    ''' True only when the stored folder exists on disk.
    ''' </summary>
    Public ReadOnly Property SotSFolderLoaded() As Boolean
        Get
            Return System.IO.Directory.Exists(m_strSotSFolder)
        End Get
    End Property

    Public Property EXELocation() As String
        Get
            Return m_strEXELocation
        End Get
        Set(ByVal value As String)
            m_strEXELocation = value
        End Set
    End Property

    Public Sub OutputFile()
        System.IO.File.WriteAllText(m_strEXELocation & "\" & INIFileName, SotSFolderKey & m_strSotSFolder & vbCrLf)
    End Sub

End Class
