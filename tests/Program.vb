Imports System.Reflection
Imports NUnit.Framework.Api
Imports NUnit.Framework.Interfaces
Imports NUnit.Framework.Internal

Namespace Tests
''' <summary>
''' Runs the tests in this process on its main thread, where the forms live, and prints the
''' failures and a closing "N passed, N failed" line. An argument runs only the tests whose full
''' name holds it.
''' </summary>
Public Module Program
    <STAThread>
    Function Main(ByVal args As String()) As Integer
        Dim futtato As New NUnitTestAssemblyRunner(New DefaultTestAssemblyBuilder())
        Dim beallitas As New Dictionary(Of String, Object) From {
            {NUnit.FrameworkPackageSettings.NumberOfTestWorkers, 0}, {NUnit.FrameworkPackageSettings.RunOnMainThread, True}}
        futtato.Load(Assembly.GetExecutingAssembly(), beallitas)
        Dim szuro As TestFilter = TestFilter.Empty
        If args.Length > 0 Then szuro = TestFilter.FromXml("<filter><test re=""1"">" & Security.SecurityElement.Escape(args(0)) & "</test></filter>")
        Dim eredmeny As ITestResult = futtato.Run(TestListener.NULL, szuro)
        Kiir(eredmeny)
        Console.WriteLine(eredmeny.PassCount & " passed, " & eredmeny.FailCount & " failed")
        Return If(eredmeny.FailCount = 0 AndAlso eredmeny.PassCount > 0, 0, 1)
    End Function

    Private Sub Kiir(ByVal eredmeny As ITestResult)
        If Not eredmeny.HasChildren Then
            Console.WriteLine(eredmeny.ResultState.Status.ToString.ToUpper & " " & eredmeny.FullName)
            If eredmeny.ResultState.Status = TestStatus.Failed Then Console.WriteLine(eredmeny.Message & vbNewLine & eredmeny.StackTrace)
        ElseIf eredmeny.ResultState.Site = FailureSite.SetUp Then
            Console.WriteLine("SETUP FAILED " & eredmeny.FullName & ": " & eredmeny.Message & vbNewLine & eredmeny.StackTrace)
        End If
        For Each gyerek As ITestResult In eredmeny.Children
            Kiir(gyerek)
        Next
    End Sub
End Module
End Namespace
