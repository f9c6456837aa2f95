' Stand-in for the outside library VMPCL (start checks), which no registry serves: the checks that
' frmMain.InitRegisterPWD runs, and nothing more. See README.md.
Imports System.Globalization
Imports System.IO

Namespace VMPCL

    Public Class DetectWindowsVersion
        ' True where a Windows Forms program can run: Windows NT, or Unix under Mono.
        Public Shared Function WindowsVersionOK() As Boolean
            Dim platform As PlatformID = Environment.OSVersion.Platform
            Return platform = PlatformID.Win32NT OrElse
                (platform = PlatformID.Unix AndAlso Type.GetType("Mono.Runtime") IsNot Nothing)
        End Function
    End Class

    Public Class InstanceRunning
        ' True when another process of this program (same process name) runs.
        Public Shared ReadOnly Property prevInstance As Boolean
            Get
                Dim current As Process = Process.GetCurrentProcess()
                Return Process.GetProcesses().Count(Function(p) ProgramName(p) = current.ProcessName) > 1
            End Get
        End Property

        ' The process's name; under Mono, which names another process that runs a program after the
        ' runtime ("mono-sgen"), the name of the first .exe on its command line.
        Private Shared Function ProgramName(ByVal p As Process) As String
            Try
                If Not p.ProcessName.StartsWith("mono") Then
                    Return p.ProcessName
                End If
                Dim args As String() = File.ReadAllText("/proc/" & p.Id & "/cmdline").Split(ChrW(0))
                Return Path.GetFileNameWithoutExtension(args.FirstOrDefault(Function(a) a.EndsWith(".exe", StringComparison.OrdinalIgnoreCase)))
            Catch ex As Exception
                ' The process ended while it was looked at.
                Return ""
            End Try
        End Function
    End Class

    Public Class MyClsDetermineRegister
        Private Const TrialDays As Integer = 30

        ' A 30-day trial that stays in force: nothing here registers, so the answer is the number of
        ' days left, or "已过期" once they are used up. The day of first use is recorded on the first call.
        Public Shared Function DetermineRegistered(ByVal key As String) As String
            Dim record As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "VMPCL", "FirstUse.txt")
            If Not File.Exists(record) Then
                Directory.CreateDirectory(Path.GetDirectoryName(record))
                File.WriteAllText(record, Date.Today.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture))
            End If
            Dim firstUse As Date = Date.ParseExact(File.ReadAllText(record).Trim(), "yyyy-MM-dd", CultureInfo.InvariantCulture)
            Dim daysLeft As Integer = TrialDays - (Date.Today - firstUse).Days
            If daysLeft <= 0 Then
                Return "已过期"
            End If
            Return daysLeft.ToString()
        End Function
    End Class

    Public Class DeterminePassword
        ' The start-password (sign-in) check: no password is set here, so it always passes.
        Public Shared ReadOnly Property DeterminePWD As Boolean
            Get
                Return True
            End Get
        End Property
    End Class

End Namespace
