' Gives typed access to an embedded Crystal Reports layout. ResourceName and FullResourceName tell
' the engine which .rpt resource to load, and their setters ignore writes. Five read-only
' properties return sections of the loaded ReportDefinition by index. Nothing is cached here, so
' every access reads the current definition.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.ComponentModel

Public Class CRTicketHojaCorteVirtual
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "CRTicketHojaCorteVirtual.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
            ' Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The namespace-qualified name has to match the resource's manifest name exactly, or
            ' loading the report fails.
            Return "WindowsApplication1.CRTicketHojaCorteVirtual.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Indexes are positional, and this layout has no page header property. Section3
            ' therefore reads index 2 here, while in CRTicketCorteProduccion the same name reads
            ' index 3. Renaming or reordering sections in the .rpt changes what each property
            ' returns.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' This is the last index used. A layout with fewer than five sections would make this
            ' getter throw.
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

End Class
