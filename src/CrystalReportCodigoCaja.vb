' Strongly typed wrapper around the embedded till barcode report layout. ReportClass finds the
' layout by the resource names below. The section and parameter accessors look items up by
' position in the loaded definition. Those positions must stay in step with the layout file, since
' a reordered parameter is returned under the wrong name without any error.
Imports System.ComponentModel

Public Class CrystalReportCodigoCaja
    Inherits CrystalDecisions.CrystalReports.Engine.ReportClass

    ''' <summary>
    ''' The setter discards assignments, so this name is fixed.
    ''' </summary>
    Public Overrides Property ResourceName As String
        Get
            Return "CrystalReportCodigoCaja.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' Always True; assigned values are ignored.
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
    ''' Root-namespace-qualified resource name; it must match how the layout is embedded, or the
    ''' report cannot be found.
    ''' </summary>
    Public Overrides Property FullResourceName As String
        Get
            Return "WindowsApplication1.CrystalReportCodigoCaja.rpt"
        End Get
        Set
            ' Do nothing
        End Set
    End Property

    ''' <summary>
    ''' These accessors are hidden from the property grid and excluded from designer serialization,
    ''' so they are for code use only.
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
        Get
            ' Section1 maps to index 0 and each later section to the next index, up to Section5 at
            ' 4.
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
    Public ReadOnly Property Parameter_producto() As CrystalDecisions.Shared.IParameterField
        Get
            ' producto is index 0 here, whereas CrystalReportCodigoIndividual puts it at 1, so the
            ' accessor from the matching class must be used.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Familia() As CrystalDecisions.Shared.IParameterField
        Get
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_Lote() As CrystalDecisions.Shared.IParameterField
        Get
            ' Lote comes at index 2, after producto and Familia.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_picturepath() As CrystalDecisions.Shared.IParameterField
        Get
            ' picturepath is last, at index 3, giving four parameters in all.
            Return Me.DataDefinition.ParameterFields(3)
        End Get
    End Property

End Class
