Imports System.IO
Imports Xunit

' The tests share Shared state of the programs (settings, registry, timers): one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Gives the tests their own registry (MONO_REGISTRY_PATH, read by Mono at the first registry
''' access) and their own temporary folders, so they start clean and leave the machine alone.
''' Every test class calls Init in its constructor, before it touches the registry.
''' </summary>
Friend Module TestEnv
    Private m_root As String

    Friend Function Init() As String
        If m_root Is Nothing Then
            m_root = Path.Combine(Path.GetTempPath(), "drtests-" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(m_root)
            Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(m_root, "registry"))
        End If
        Return m_root
    End Function

    ''' <summary>A new empty folder under the run's own temporary folder.</summary>
    Friend Function NewFolder() As String
        Dim dir As String = Path.Combine(Init(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Return dir
    End Function
End Module
