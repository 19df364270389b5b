' Stand-in for Crystal Reports (CrystalDecisions.*), a report renderer that is not rebuilt here. A
' report keeps the formula texts and report objects the program sets and the data set it is given;
' the viewer shows them plainly: the formula texts, then the rows of TempRaceResults, the table the
' reports print.
Imports System.Collections.ObjectModel
Imports System.Data
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Public ReadOnly Property DataDefinition() As New DataDefinition()
        Public ReadOnly Property ReportDefinition() As New ReportDefinition()
        Public ReadOnly Property DataSource() As DataSet

        Public Sub SetDataSource(dataSet As DataSet)
            _DataSource = dataSet
        End Sub
    End Class

    ''' <summary>
    ''' A report class stands for a report definition: it names the formula fields and report
    ''' objects that definition holds, and looking up any other name throws.
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Protected Sub New(formulaNames() As String, objectNames() As String)
            For Each name In formulaNames
                DataDefinition.FormulaFields.Add(New FormulaFieldDefinition With {.Name = name})
            Next
            For Each name In objectNames
                ReportDefinition.ReportObjects.Add(New ReportObject With {.Name = name})
            Next
        End Sub
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields() As New FormulaFieldDefinitions()
    End Class

    Public Class FormulaFieldDefinitions
        Inherits KeyedCollection(Of String, FormulaFieldDefinition)

        Protected Overrides Function GetKeyForItem(item As FormulaFieldDefinition) As String
            Return item.Name
        End Function
    End Class

    Public Class FormulaFieldDefinition
        Public Property Name() As String
        Public Property Text() As String = ""
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property ReportObjects() As New ReportObjects()
    End Class

    Public Class ReportObjects
        Inherits KeyedCollection(Of String, ReportObject)

        Protected Overrides Function GetKeyForItem(item As ReportObject) As String
            Return item.Name
        End Function
    End Class

    Public Class ReportObject
        Public Property Name() As String
        Public ReadOnly Property ObjectFormat() As New CrystalDecisions.Shared.ObjectFormat()
    End Class

End Namespace

Namespace CrystalDecisions.Shared

    Public Class ObjectFormat
        Public Property EnableSuppress() As Boolean
    End Class

End Namespace

Namespace CrystalDecisions.ReportSource

    ''' <summary>Turns a report into the lines the viewer shows above its rows.</summary>
    Public Module ReportText
        Public Function FormulaLines(report As ReportDocument) As String()
            Return report.DataDefinition.FormulaFields.Select(Function(f) f.Name & ": " & f.Text).ToArray()
        End Function
    End Module

End Namespace

Namespace CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits UserControl

        Private ReadOnly Formulas As New TextBox With {.Multiline = True, .ReadOnly = True, .Dock = DockStyle.Top, .Height = 160, .ScrollBars = ScrollBars.Vertical}
        Private ReadOnly Rows As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
        Private _reportSource As Object

        Public Sub New()
            Controls.Add(Rows)
            Controls.Add(Formulas)
        End Sub

        Public Property ReportSource() As Object
            Get
                Return _reportSource
            End Get
            Set(value As Object)
                _reportSource = value
                Dim report = TryCast(value, ReportDocument)
                Formulas.Lines = If(report Is Nothing, New String() {}, CrystalDecisions.ReportSource.FormulaLines(report))
                Rows.DataSource = If(report Is Nothing OrElse report.DataSource Is Nothing, Nothing, report.DataSource.Tables("TempRaceResults"))
            End Set
        End Property
    End Class

End Namespace
