Imports System
Imports NUnit.Framework
<TestFixture()> Public Class ScanTests
    Dim objDefs As DatabaseLoader
    Dim objScan As ObjectValidator
    Dim spyObj As SpyObject

    ''' <summary>
    ''' This runs once before any test in the fixture. The install directory is set before the
    ''' loader is constructed, so construction happens with the test path already in place. The
    ''' single loader is shared by every test.
    ''' </summary>
    <TestFixtureSetUp()> Public Sub InitFixture()
        AppSettings.InstallDir = "c:\unit testing"
        objDefs = New DatabaseLoader()
    End Sub

    <SetUp()> Public Sub InitTest()

    End Sub

    <TearDown()> Public Sub DisposeTest()

    End Sub

    <Test()> Public Sub TestScanFile()

    End Sub
    <Test()> Public Sub TestScanDir()

    End Sub
    <Test()> Public Sub TestScanHost()

    End Sub
    <Test()> Public Sub TestScanRegKey()

    End Sub
    <Test()> Public Sub TestScanRegValue()

    End Sub

End Class

<TestFixture()> Public Class DefinitionsTests
    Dim objDefs As DatabaseLoader

    <TestFixtureSetUp()> Public Sub Init()
        AppSettings.InstallDir = "c:\unit testing"
        objDefs = New DatabaseLoader()
    End Sub

    <Test()> Public Sub TestGetVersionId()
        ' In VB a Nothing string compares equal to "", so each check fails for both a null and an
        ' empty id. And does not short-circuit, so GetVersionId is called twice.
        Assert.IsTrue(objDefs.GetVersionId() <> "" And objDefs.GetVersionId() <> Nothing, "DB Version ID is an Empty String or Nothing")
    End Sub

    <Test()> Public Sub TestGetVersionDate()
        Assert.IsTrue(objDefs.GetVersionDate() <> "" And objDefs.GetVersionDate() <> Nothing, "DB Version Date is an Empty String or Nothing")
    End Sub

    <Test()> Public Sub TestScanFile()

    End Sub
    <Test()> Public Sub TestScanDir()

    End Sub
    <Test()> Public Sub TestScanHost()

    End Sub
    <Test()> Public Sub TestScanRegKey()

    End Sub
    <Test()> Public Sub TestScanRegValue()

    End Sub
End Class
