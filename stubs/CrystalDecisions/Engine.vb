' Stands in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine): a report
' document with its sections and text objects, and the data source handed to it. No report file
' is read: Load records the file's path, and a text object asked for by name is placed in the
' section it is asked of, so the code can set its text.
Imports System.ComponentModel

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly m_Definition As New ReportDefinition

        ''' <summary>The report file's path given to Load.</summary>
        Public ReadOnly Property FileName As String = ""

        ''' <summary>The data handed over by SetDataSource.</summary>
        Public ReadOnly Property DataSource As DataSet

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return m_Definition
            End Get
        End Property

        ''' <summary>The report's name: its file name without extension, else its class's name.</summary>
        Public Overridable ReadOnly Property Name As String
            Get
                If _FileName <> "" Then Return IO.Path.GetFileNameWithoutExtension(_FileName.Replace("\", "/"))
                Return Me.GetType.Name
            End Get
        End Property

        Public Sub Load(ByVal filename As String)
            _FileName = filename
        End Sub

        Public Sub SetDataSource(ByVal dataSet As DataSet)
            _DataSource = dataSet
        End Sub

        Public Sub Close()
            _DataSource = Nothing
            m_Definition.Clear()
        End Sub

    End Class

    ''' <summary>A report class made by the report designer's tooling.</summary>
    Public Class ReportClass
        Inherits ReportDocument
    End Class

    Public Class ReportDefinition

        ' Report header, page header, details, report footer, page footer.
        Private ReadOnly m_Sections As New Sections(5)

        Public ReadOnly Property Sections As Sections
            Get
                Return m_Sections
            End Get
        End Property

        ''' <summary>Every object of every section, in section order.</summary>
        Public ReadOnly Property ReportObjects As ReportObjects
            Get
                Dim all As New ReportObjects(Nothing)
                For Each s As Section In m_Sections
                    all.AddRange(s.ReportObjects)
                Next
                Return all
            End Get
        End Property

        Friend Sub Clear()
            For Each s As Section In m_Sections
                s.ReportObjects.Clear()
            Next
        End Sub

    End Class

    Public Class Sections
        Implements IEnumerable(Of Section)

        Private ReadOnly m_List As New List(Of Section)

        Friend Sub New(ByVal count As Integer)
            For i As Integer = 0 To count - 1
                m_List.Add(New Section)
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                Return m_List(index)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of Section) Implements IEnumerable(Of Section).GetEnumerator
            Return m_List.GetEnumerator
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.GetEnumerator
        End Function

    End Class

    Public Class Section

        Public ReadOnly Property ReportObjects As New ReportObjects(Me)

    End Class

    Public Class ReportObjects
        Implements IEnumerable(Of ReportObject)

        Private ReadOnly m_List As New List(Of ReportObject)
        Private ReadOnly m_Section As Section

        Friend Sub New(ByVal section As Section)
            m_Section = section
        End Sub

        ''' <summary>
        ''' The object of that name. With no report file to hold the layout, a name not yet in a
        ''' section becomes a new text object there.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                Dim found = m_List.FirstOrDefault(Function(o) String.Equals(o.Name, name, StringComparison.OrdinalIgnoreCase))
                If found Is Nothing AndAlso m_Section IsNot Nothing Then
                    found = New TextObject(name)
                    m_List.Add(found)
                End If
                Return found
            End Get
        End Property

        Friend Sub AddRange(ByVal items As IEnumerable(Of ReportObject))
            m_List.AddRange(items)
        End Sub

        Friend Sub Clear()
            m_List.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator(Of ReportObject) Implements IEnumerable(Of ReportObject).GetEnumerator
            Return m_List.GetEnumerator
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_List.GetEnumerator
        End Function

    End Class

    Public MustInherit Class ReportObject

        Public ReadOnly Property Name As String

        Protected Sub New(ByVal name As String)
            _Name = name
        End Sub

    End Class

    Public Class TextObject
        Inherits ReportObject

        Public Property Text As String = ""

        Friend Sub New(ByVal name As String)
            MyBase.New(name)
        End Sub

    End Class

End Namespace
