' A Windows Forms form that lets the user pick an RDX schema version, shows that version's
' embedded XSD as HTML built by an embedded XSLT template, saves that HTML, and validates a chosen
' XML file against the same XSD. The version combo is bound at load to a DataTable, and its
' selected KeyValue drives both GetDocumentation and GetXSDStream. cmdValidate_Click and
' ValidationCallBack share the _Status field: it is set True before validation and cleared by any
' warning or error, so the success line appears only when the callback never ran.
Imports System.IO
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.Xsl

Public Class RDX_Utils
    ''' <summary>
    ''' True means the current validation run has reported nothing yet; ValidationCallBack sets it
    ''' False.
    ''' </summary>
    Private _Status As Boolean
    Private Sub RDX_Utils_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboVersion.Items.Clear()
        ' Clears any designer-added items before PopulateCombo binds the version table as the data
        ' source.
        PopulateCombo(cboVersion, GetVersionCombo)

    End Sub
    Private Sub cmdLoad_Click(sender As Object, e As EventArgs) Handles cmdLoad.Click
        If OpenFileDialog1.ShowDialog <> DialogResult.OK Then
            Exit Sub
        End If

        ' Only the path is kept here; the file itself is read later by cmdValidate_Click.
        txtXML.Text = OpenFileDialog1.FileName

    End Sub

    Private Sub cboVersion_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboVersion.SelectedIndexChanged

        WebBrowser1.DocumentText = GetDocumentation()

    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        If SaveFileDialog1.ShowDialog <> DialogResult.OK Then
            Exit Sub
        End If

        ' Writes the same HTML the browser shows, replacing any existing file because append is
        ' False.
        My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, GetDocumentation, False)


    End Sub

    Private Sub cmdValidate_Click(sender As Object, e As EventArgs) Handles cmdValidate.Click

        Dim doc As XDocument = New XDocument
        Dim schemas As XmlSchemaSet = New XmlSchemaSet

        ' Starts the log with a timestamp, and every later step appends to it.
        txtValidation.Text = Now.ToString & vbCrLf
        If File.Exists(txtXML.Text) = False Then
            MsgBox("RDX file does not exist")
            Exit Sub
        End If

        Try
            ' SetLineInfo keeps line numbers on the nodes, so validation messages can report where
            ' a problem is.
            doc = XDocument.Load(txtXML.Text, LoadOptions.PreserveWhitespace Or LoadOptions.SetLineInfo Or LoadOptions.SetBaseUri)

        Catch ex As Exception
            txtValidation.Text &= ex.Message & vbCrLf
            ' A load failure is logged and turned into Nothing, so the check below stops before
            ' validation.
            doc = Nothing
        End Try
        If doc Is Nothing = True Then
            MsgBox("Can not load file " & txtXML.Text)
            Exit Sub
        End If

        _Status = True

        Try

            ' If no version is selected, GetXSDStream shows a message and returns Nothing,
            ' XmlReader.Create then throws, and the Catch below logs it.
            schemas.Add("", XmlReader.Create(GetXSDStream))

            ' Schema problems do not throw here; each one goes to ValidationCallBack, and True
            ' adds schema information to the document.
            doc.Validate(schemas, AddressOf ValidationCallBack, True)

            If _Status = True Then
                txtValidation.Text &= "RDX File has been successfuly checked for format and data types."
            End If


        Catch ex As Exception
            txtValidation.Text &= "There was an exception that was caught..." & vbCrLf & ex.Message
            Try
                ' The cast works only for XmlSchemaException; for any other exception the inner
                ' Try swallows the cast failure, so only the message is shown.
                txtValidation.Text &= vbCrLf & "Line Num: " & CType(ex, XmlSchemaException).LineNumber
            Catch ex2 As Exception

            End Try

            If Not ex.InnerException Is Nothing Then
                txtValidation.Text &= vbCrLf & ex.InnerException.ToString
            End If

            schemas = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Each finding appends one line with its line number and clears _Status, so a single warning
    ''' is enough to suppress the success line; DoEvents lets the text box repaint during a long
    ''' run.
    ''' </summary>
    Private Sub ValidationCallBack(ByVal sender As Object, ByVal args As ValidationEventArgs)
        ' Display the validation error.
        If args.Severity = XmlSeverityType.Warning Then

            txtValidation.Text &= "WARNINIG -- " & "Line " & args.Exception.LineNumber & " -- " & args.Message & vbCrLf
            _Status = False
        Else

            txtValidation.Text &= "ERROR -- " & "Line " & args.Exception.LineNumber & " -- " & args.Message & vbCrLf
            _Status = False

        End If

        System.Windows.Forms.Application.DoEvents()
    End Sub


    Private Function GetDocumentation() As String

        Dim myXslTrans As XslCompiledTransform = New XslCompiledTransform
        Dim args As New XsltArgumentList
        Dim memStream As MemoryStream = New MemoryStream
        Dim strWtr As New StreamWriter(memStream)

        ' CloseInput makes disposing the reader also close the embedded resource stream.
        Using xslReader As XmlReader = XmlReader.Create(Me.GetType.Assembly.GetManifestResourceStream("RDXDoc.aSa Template.xsl"), New XmlReaderSettings With {.CloseInput = True})
            myXslTrans.Load(xslReader)
        End Using

        ' SelectedValue holds the row's Single KeyValue, so version 1.1 reaches the template as
        ' the text "1.1".
        args.AddParam("RDXVer", "", CType(cboVersion.SelectedValue, Single).ToString)

        args.AddParam("CurrTime", "", Now.ToString)

        ' The transform reads the XSD itself, not the user's XML, so the output documents the
        ' schema.
        Using xsdReader As XmlReader = XmlReader.Create(GetXSDStream, New XmlReaderSettings With {.CloseInput = True})
            myXslTrans.Transform(xsdReader, args, strWtr)
        End Using

        strWtr.Flush()
        ' Flush moves buffered text into the memory stream, and rewinding to 0 lets ReadToEnd
        ' start at the beginning rather than at the end.
        memStream.Position = 0

        Dim reader As StreamReader = New StreamReader(memStream)
        Dim s As String = reader.ReadToEnd
        reader.Close()
        Return s

    End Function

    Private Function GetXSDStream() As Stream

        If cboVersion.SelectedIndex < 0 Then
            MsgBox("Please Select RDX Version", vbCritical Or vbOKOnly)
            Return Nothing
        End If

        ' SelectedValue holds a Single and is compared with Single literals; an unmatched value
        ' returns Nothing.
        Select Case cboVersion.SelectedValue
            Case Is = 1.0F
                GetXSDStream = Me.GetType.Assembly.GetManifestResourceStream("RDXDoc.RDX_Ver_1.xsd")
            Case Is = 1.1F
                GetXSDStream = Me.GetType.Assembly.GetManifestResourceStream("RDXDoc.RDX_Ver_1_1.xsd")
            Case Is = 1.2F
                GetXSDStream = Me.GetType.Assembly.GetManifestResourceStream("RDXDoc.RDX_Ver_1_2.xsd")
            Case Is = 1.3F
                GetXSDStream = Me.GetType.Assembly.GetManifestResourceStream("RDXDoc.RDX_Ver_1_3.xsd")
            Case Is = 1.4F
                GetXSDStream = Me.GetType.Assembly.GetManifestResourceStream("RDXDoc.RDX_Ver_1_4.xsd")
            Case Is = 1.5F
                GetXSDStream = Me.GetType.Assembly.GetManifestResourceStream("RDXDoc.RDX_Ver_1_5.xsd")
            Case Is = 2.0F
                GetXSDStream = Me.GetType.Assembly.GetManifestResourceStream("RDXDoc.RDX_Ver_2_0.xsd")
            Case Else
                GetXSDStream = Nothing
        End Select

    End Function

    ''' <summary>
    ''' A Nothing table leaves the combo empty instead of bound.
    ''' </summary>
    Private Sub PopulateCombo(ByVal Combo As ComboBox, table As DataTable)
        If table IsNot Nothing Then
            Combo.DisplayMember = "DisplayValue"
            Combo.ValueMember = "KeyValue"
            Combo.DataSource = table
        Else
            Combo.Items.Clear()
        End If
    End Sub
    Private Function GetVersionCombo() As DataTable
        Dim table As New DataTable
        Dim row As DataRow
        With table
            .Columns.Add("DisplayValue", GetType(String))
            ' Because the column is Single, the Double values set below are stored as Single, so
            ' 1.1 matches the 1.1F case in GetXSDStream.
            .Columns.Add("KeyValue", GetType(Single))
            row = .NewRow
            row.SetField(Of String)("DisplayValue", "Version 1.0")
            row.SetField(Of Double)("KeyValue", 1.0)
            .Rows.Add(row)
            row = .NewRow
            row.SetField(Of String)("DisplayValue", "Version 1.1")
            row.SetField(Of Double)("KeyValue", 1.1)
            .Rows.Add(row)
            row = .NewRow
            row.SetField(Of String)("DisplayValue", "Version 1.2")
            row.SetField(Of Double)("KeyValue", 1.2)
            .Rows.Add(row)
            row = .NewRow
            row.SetField(Of String)("DisplayValue", "Version 1.3")
            row.SetField(Of Double)("KeyValue", 1.3)
            .Rows.Add(row)
            row = .NewRow
            row.SetField(Of String)("DisplayValue", "Version 1.4")
            row.SetField(Of Double)("KeyValue", 1.4)
            .Rows.Add(row)
            row = .NewRow
            row.SetField(Of String)("DisplayValue", "Version 1.5")
            row.SetField(Of Double)("KeyValue", 1.5)
            .Rows.Add(row)
            row = .NewRow
            row.SetField(Of String)("DisplayValue", "Version 2.0")
            row.SetField(Of Double)("KeyValue", 2.0)
            .Rows.Add(row)
        End With

        Return table
    End Function
End Class
