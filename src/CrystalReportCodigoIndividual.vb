' Strongly typed wrapper around the embedded single-item barcode report layout. ReportClass loads
' the layout using the resource names below. The accessors then return sections and parameter
' fields by position. Their indices must follow the order inside the layout file, so editing that
' file without updating these lookups makes the names point at the wrong items.
Imports System.ComponentModel

Public Class CrystalReportCodigoIndividual
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The setter does nothing, so the resource name cannot be replaced.
    ''' </summary>
    Public Overrides Property ResourceName As String
        Get
            Return "CrystalReportCodigoIndividual.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Returns True regardless of what is assigned.
    ''' </summary>
    Public Overrides Property NewGenerator As Boolean
        Get
            Return True
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Includes the root namespace, because embedded resource names are qualified that way;
    ''' renaming either part breaks the lookup.
    ''' </summary>
    Public Overrides Property FullResourceName As String
        Get
            Return "WindowsApplication1.CrystalReportCodigoIndividual.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Kept out of the property grid and out of designer-generated code by these attributes.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Sections map by position: Section1 is index 0 through Section5 at index 4.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_picturepath() As CrystalDecisions.Shared.IParameterField
        Get
            ' picturepath is first here, at index 0, while CrystalReportCodigoCaja has it last at
            ' 3.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_producto() As CrystalDecisions.Shared.IParameterField
        Get
            ' producto is index 1, the second parameter.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_lote() As CrystalDecisions.Shared.IParameterField
        Get
            ' lote is index 2, the last of three parameters; the lower-case name differs from
            ' CrystalReportCodigoCaja's Parameter_Lote.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

End Class
