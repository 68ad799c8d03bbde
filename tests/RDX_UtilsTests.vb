' One class, so the tests run one at a time: each drives a shown RDX_Utils form.
Public Class RDX_UtilsTests
    Implements IDisposable

    Private ReadOnly _Form As New RDX_Utils
    Private ReadOnly _Dir As String = Path.Combine(Path.GetTempPath, Path.GetRandomFileName)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test gets its own shown form and empty
    ''' temp directory, and Dispose removes both afterwards.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(_Dir)
        _Form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _Form.Dispose()
        ' The recursive delete also removes the test.rdx that Check wrote.
        Directory.Delete(_Dir, True)
    End Sub

    ''' <summary>
    ''' Check writes a one-record file, points the form at it, clicks Validate and returns the
    ''' validation text.
    ''' </summary>
    Private Function Check(version As String, amount As String) As String
        Dim file As String = Path.Combine(_Dir, "test.rdx")
        System.IO.File.WriteAllText(file, "<?xml version=""1.0""?>" & vbLf &
            "<RDX Version=""" & version & """>" & vbLf &
            "  <Record>" & vbLf &
            "    <Name>Test</Name>" & vbLf &
            "    <Amount>" & amount & "</Amount>" & vbLf &
            "    <Date>2026-12-15</Date>" & vbLf &
            "  </Record>" & vbLf &
            "</RDX>")
        _Form.txtXML.Text = file
        _Form.cmdValidate.PerformClick()
        Return _Form.txtValidation.Text
    End Function

    <Fact>
    Public Sub LoadListsTheSevenVersions()
        Dim names = _Form.cboVersion.Items.Cast(Of Object).Select(Function(item) _Form.cboVersion.GetItemText(item))
        Assert.Equal({"Version 1.0", "Version 1.1", "Version 1.2", "Version 1.3", "Version 1.4", "Version 1.5", "Version 2.0"}, names)
    End Sub

    <Fact>
    Public Sub EachVersionChecksAgainstItsOwnSchema()
        For i As Integer = 0 To 6
            _Form.cboVersion.SelectedIndex = i
            ' The version is the item text minus its prefix: "Version 1.3" becomes "1.3".
            Dim version As String = _Form.cboVersion.Text.Substring("Version ".Length)
            Assert.EndsWith("RDX File has been successfuly checked for format and data types.", Check(version, "12.5"))
            Assert.Contains("ERROR -- Line 2 --", Check(If(i = 6, "1.0", "2.0"), "12.5"))
        Next
    End Sub

    <Fact>
    Public Sub CheckListsABadValueWithItsLine()
        _Form.cboVersion.SelectedIndex = 0
        Dim result As String = Check("1.0", "twelve")
        Assert.Contains("ERROR -- Line 5 --", result)
        Assert.DoesNotContain("successfuly", result)
    End Sub

    <Fact>
    Public Sub DocumentationNamesTheVersionAndItsElements()
        _Form.cboVersion.SelectedIndex = 1
        ' GetDocumentation is a non-public instance method, so it is reached through reflection.
        Dim html As String = GetType(RDX_Utils).GetMethod("GetDocumentation", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(_Form, Nothing)
        Assert.Contains("RDX Version 1.1", html)
        For Each name As String In {"RDX", "Record", "Name", "Amount", "Date", "@Version"}
            Assert.Contains("<td>" & name & "</td>", html)
        Next
    End Sub
End Class
