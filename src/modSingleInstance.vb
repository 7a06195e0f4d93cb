Imports System.Reflection

Module modSingleInstance

    ''' <summary>
    ''' Returns another running process with the same name as this one, or Nothing when none is
    ''' found. GetProcessesByName includes this process itself, so its Id is skipped.
    ''' </summary>
    Public Function checkInstance() As Process

        ' Variables
        Dim nProc() As Process          ' Array of ProcessTemp
        Dim nProcTemp As Process        ' neue Prozess Variable
        Dim nProcAkt As Process         ' aktueller Prozess

        ' Create a new process info structure.
        nProcAkt = Process.GetCurrentProcess()
        ' Get all instances of this application.
        nProc = Process.GetProcessesByName(nProcAkt.ProcessName)

        ' Try to find another process with the same name and a 
        ' different process ID.
        For Each nProcTemp In nProc
            If (Not (nProcTemp.Id = nProcAkt.Id)) AndAlso (Assembly.GetExecutingAssembly().Location = nProcTemp.MainModule.FileName) Then
                ' The other process is found.
                Return nProcTemp
            End If
        Next

        ' No other process was found.
        Return Nothing

    End Function

End Module
