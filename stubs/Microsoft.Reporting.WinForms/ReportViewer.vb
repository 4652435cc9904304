' Plain stand-in for Microsoft.Reporting.WinForms: the report viewer control and its local report.
' It renders no layout: it shows the report's parameters and, for each row of each data set, the
' fields that the report names, as text.
Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Text
Imports System.Windows.Forms

Public Class ReportViewer
    Inherits TextBox

    Public ReadOnly Property LocalReport As New LocalReport

    Public Sub New()
        Multiline = True
        [ReadOnly] = True
        ScrollBars = ScrollBars.Both
        Dock = DockStyle.Fill
    End Sub

    ''' <summary>Reads the report and shows it; fails where the report does not fit what it was handed.</summary>
    Public Sub RefreshReport()
        ' Here a report that does not match its parameters or data sources throws out of
        ' RefreshReport. The real viewer instead shows processing errors inside the control.
        Text = LocalReport.Render()
    End Sub

End Class

Public Class LocalReport

    Private _reportEmbeddedResource As String
    Private _resourceAssembly As Assembly
    Private ReadOnly _parameters As New List(Of ReportParameter)

    Public ReadOnly Property DataSources As New Collection(Of ReportDataSource)

    ''' <summary>The name of a report embedded in the assembly that sets it.</summary>
    Public Property ReportEmbeddedResource As String
        Get
            Return _reportEmbeddedResource
        End Get
        <MethodImpl(MethodImplOptions.NoInlining)>
        Set(value As String)
            _reportEmbeddedResource = value
            _resourceAssembly = Assembly.GetCallingAssembly()
        End Set
    End Property

    Public Sub SetParameters(parameter As ReportParameter)
        _parameters.RemoveAll(Function(p) p.Name = parameter.Name)
        _parameters.Add(parameter)
    End Sub

    Friend Function Render() As String
        Dim stream = _resourceAssembly?.GetManifestResourceStream(_reportEmbeddedResource)
        If stream Is Nothing Then Throw New InvalidOperationException("The report definition '" & _reportEmbeddedResource & "' has not been specified.")
        Dim report As XDocument
        Using stream
            report = XDocument.Load(stream)
        End Using
        Dim ofName = Function(element As XElement, name As String) element.Descendants().Where(Function(d) d.Name.LocalName = name)
        Dim declared = ofName(report.Root, "ReportParameter").Select(Function(p) p.@Name).ToList()
        Dim text As New StringBuilder

        For Each parameter In _parameters
            ' In this stub the check for undeclared parameters runs only at render time. The real
            ' LocalReport throws this error in SetParameters itself.
            If Not declared.Contains(parameter.Name) Then Throw New InvalidOperationException("An attempt was made to set a report parameter '" & parameter.Name & "' that is not defined in this report.")
            text.AppendLine(parameter.Name & ": " & parameter.Value)
        Next

        For Each source In DataSources
            Dim dataSet = ofName(report.Root, "DataSet").FirstOrDefault(Function(d) d.@Name = source.Name)
            If dataSet Is Nothing Then Throw New InvalidOperationException("The data source '" & source.Name & "' is not a data set of the report.")
            Dim fields = ofName(dataSet, "DataField").Select(Function(f) f.Value).ToList()
            text.AppendLine(String.Join(vbTab, fields))
            For Each row As DataRow In CType(source.Value, DataTable).Rows
                text.AppendLine(String.Join(vbTab, fields.Select(Function(f) Convert.ToString(row(f)))))
            Next
        Next
        Return text.ToString()
    End Function

End Class

Public Class ReportDataSource

    Public ReadOnly Property Name As String
    Public ReadOnly Property Value As Object

    Public Sub New(name As String, value As Object)
        Me.Name = name
        Me.Value = value
    End Sub

End Class

Public Class ReportParameter

    Public ReadOnly Property Name As String
    Public ReadOnly Property Value As String

    Public Sub New(name As String, value As String)
        Me.Name = name
        Me.Value = value
    End Sub

End Class
