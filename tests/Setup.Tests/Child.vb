Imports System.Reflection

''' <summary>
''' The test executable's own entry point: runs one test (class and method named on the command
''' line) in this process, for Hosts.InChild, and says when it passed.
''' </summary>
Friend Module Child
    Public Running As Boolean
    Public Const Passed As String = "-- test passed --"

    Function Main(args As String()) As Integer
        Running = True
        Dim testClass = GetType(Child).Assembly.GetType(args(0))
        Try
            testClass.GetMethod(args(1)).Invoke(Activator.CreateInstance(testClass), Nothing)
            Console.WriteLine(Passed)
            Return 0
        Catch ex As TargetInvocationException
            Console.WriteLine(ex.InnerException.ToString())
            Return 1
        Finally
            StopServer()
        End Try
    End Function
End Module
