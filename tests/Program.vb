Imports System.Reflection
Imports NUnit.Framework.Api
Imports NUnit.Framework.Interfaces
Imports NUnit.Framework.Internal

Namespace Tests
''' <summary>
''' Runs the tests in this process on its main thread, where the forms live, prints each result as
''' the test ends (with its failure) and a closing "N passed, N failed" line. An argument runs only
''' the tests whose full name holds it.
''' </summary>
Public Module Program
    <STAThread>
    Function Main() As Integer
        Dim futtato As New NUnitTestAssemblyRunner(New DefaultTestAssemblyBuilder())
        Dim beallitas As New Dictionary(Of String, Object) From {
            {NUnit.FrameworkPackageSettings.NumberOfTestWorkers, 0}, {NUnit.FrameworkPackageSettings.RunOnMainThread, True}}
        futtato.Load(Assembly.GetExecutingAssembly(), beallitas)
        Dim szuro As TestFilter = TestFilter.Empty
        Dim minta As String = Environment.GetEnvironmentVariable("INTORADIO_TESTS")
        If minta <> "" Then szuro = TestFilter.FromXml("<filter><test re=""1"">" & Security.SecurityElement.Escape(minta) & "</test></filter>")
        Dim eredmeny As ITestResult = futtato.Run(New Kiiro(), szuro)
        Console.WriteLine(eredmeny.PassCount & " passed, " & eredmeny.FailCount & " failed")
        ' Ends the process at once: Mono's Windows Forms can fail while it finalizes the forms left.
        Console.Out.Flush()
        KilepAzonnal(If(eredmeny.FailCount = 0 AndAlso eredmeny.PassCount > 0, 0, 1))
        Return 0
    End Function

    <Runtime.InteropServices.DllImport("libc", EntryPoint:="_exit")>
    Private Sub KilepAzonnal(ByVal kod As Integer)
    End Sub
End Module

''' <summary>Prints each test's result when it ends, so a run that stops shows where.</summary>
Friend Class Kiiro
    Implements ITestListener
    ' The console as it was before the run: NUnit captures Console.Out while a test runs.
    Private ReadOnly ki As IO.TextWriter = Console.Out

    Public Sub TestFinished(ByVal eredmeny As ITestResult) Implements ITestListener.TestFinished
        If Not eredmeny.HasChildren Then
            ki.WriteLine(eredmeny.ResultState.Status.ToString.ToUpper & " " & eredmeny.FullName)
            If eredmeny.ResultState.Status = TestStatus.Failed Then ki.WriteLine(eredmeny.Message & vbNewLine & eredmeny.StackTrace)
            If eredmeny.Output <> "" Then ki.Write(eredmeny.Output)
        ElseIf eredmeny.ResultState.Site = FailureSite.SetUp Then
            ki.WriteLine("SETUP FAILED " & eredmeny.FullName & ": " & eredmeny.Message & vbNewLine & eredmeny.StackTrace)
        End If
        ki.Flush()
    End Sub

    Public Sub TestStarted(ByVal test As ITest) Implements ITestListener.TestStarted
    End Sub

    Public Sub TestOutput(ByVal output As TestOutput) Implements ITestListener.TestOutput
    End Sub

    Public Sub SendMessage(ByVal message As TestMessage) Implements ITestListener.SendMessage
    End Sub
End Class
End Namespace
