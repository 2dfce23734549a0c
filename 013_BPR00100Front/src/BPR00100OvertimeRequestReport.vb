' Gives the program a typed handle on a Crystal Reports overtime request layout that is embedded
' in the assembly as a resource. The base report class finds the layout through the resource-name
' properties. The remaining read-only properties return report sections and parameter fields by
' fixed position in the loaded definition. Every accessor reads a zero-based position rather than
' a name, so each index must match the order of sections and parameters inside the .rpt file. If
' the layout changes without these positions being updated, a property returns a different section
' or parameter than its name suggests.
Option Strict Off
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel

''' <summary>
''' Derives from the Crystal ReportClass, so loading and exporting come from the base class; this
''' class only supplies resource names and typed accessors.
''' </summary>
Public Class BPR00100OvertimeRequestReport
    Inherits ReportClass

#Region "Constructors"

	''' <summary>
	''' The constructor is empty, so nothing is loaded here; the layout is located through the
	''' resource-name properties below.
	''' </summary>
	Public Sub New()
	End Sub

#End Region

#Region "Properties"

	''' <summary>
	''' Short file name of the embedded layout; the setter discards any value, so the name cannot be
	''' redirected at run time.
	''' </summary>
	Public Overrides Property ResourceName() As String
		Get
			Return "BPR00100OvertimeRequestReport.rpt"
		End Get
		Set(ByVal value As String)
			'Do nothing
		End Set
	End Property

	''' <summary>
	''' Always reports True to the base class, and writes are ignored just as they are for the
	''' resource names.
	''' </summary>
	Public Overrides Property NewGenerator() As Boolean
		Get
			Return true
		End Get
		Set(ByVal value As Boolean)
			'Do nothing
		End Set
	End Property

	Public Overrides Property FullResourceName() As String
		Get
			' The root namespace BPR00100Front joined to the file name; it has to follow both the
			' project's root namespace and the .rpt file name for the embedded layout to be found.
			Return "BPR00100Front.BPR00100OvertimeRequestReport.rpt"
		End Get
		Set(ByVal value As String)
			'Do nothing
		End Set
	End Property

	''' <summary>
	''' Each section accessor is hidden from the property grid and from designer serialization and
	''' reads ReportDefinition.Sections at a fixed zero-based index, starting with Section1 at
	''' position 0.
	''' </summary>
	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(0)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageHeaderSection1() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(1)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(2)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageHeaderSection2() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(3)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageHeaderSection3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(4)
		End Get
	End Property

	''' <summary>
	''' This property is named PageHeaderSection8 but sits at position 5, between PageHeaderSection3
	''' and PageHeaderSection4, so the numbers in these names do not give the order; only the index
	''' in each getter does.
	''' </summary>
	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageHeaderSection8() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(5)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageHeaderSection4() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(6)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageHeaderSection5() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(7)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageHeaderSection6() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(8)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property PageHeaderSection7() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(9)
		End Get
	End Property

	''' <summary>
	''' Section3, Section4 and Section5 take positions 10 to 12, the last three of the thirteen
	''' sections these accessors cover.
	''' </summary>
	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section3() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(10)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section4() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(11)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Section5() As CrystalDecisions.CrystalReports.Engine.Section
		Get
			Return Me.ReportDefinition.Sections(12)
		End Get
	End Property

	''' <summary>
	''' Parameter accessors read DataDefinition.ParameterFields by position: the company name is at
	''' 0, and the H_ parameters run from position 1 through 8.
	''' </summary>
	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_P_COMPANYNAME() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(0)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_H_eReferenceNo() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(1)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_H_eReferenceDate() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(2)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_H_UNIT() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(3)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_H_OvertimeRequest() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(4)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_H_OvertimeRequestDate() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(5)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_H_Zone() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(6)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_H_Please() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(7)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_H_OvertimePeriod() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(8)
		End Get
	End Property

	''' <summary>
	''' Positions 9 to 12 carry the APPRLISTSubReportrpt prefix in their names and come after the
	''' nine unprefixed parameters in the collection.
	''' </summary>
	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_BPR00100APPRLISTSubReportrpt_H_DESCRIPTION() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(9)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_BPR00100APPRLISTSubReportrpt_H_NAME() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(10)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_BPR00100APPRLISTSubReportrpt_H_POSITION() As CrystalDecisions.Shared.IParameterField
		Get
			Return Me.DataDefinition.ParameterFields(11)
		End Get
	End Property

	<Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
	Public ReadOnly Property Parameter_BPR00100APPRLISTSubReportrpt_H_ASSIGNMENTDATE() As CrystalDecisions.Shared.IParameterField
		Get
			' This is the highest index read, 12, so the layout needs at least thirteen parameter
			' fields for this getter to return one.
			Return Me.DataDefinition.ParameterFields(12)
		End Get
	End Property

#End Region

End Class
