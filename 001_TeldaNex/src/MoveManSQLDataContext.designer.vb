Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions
Imports System.Reflection



<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="MoveManSQL")>  _
Public Class MoveManSQLDataContext
	Inherits System.Data.Linq.DataContext
	
	Private Shared mappingSource As System.Data.Linq.Mapping.MappingSource = New AttributeMappingSource()
	
	Public Sub New()
		MyBase.New("Data Source=" & My.Settings.SQLServer & ";Initial Catalog=" & My.Settings.SQLDatabase & ";User ID=" & My.Settings.SQLUser & ";Password=" & My.Settings.SQLPassword, mappingSource)
	End Sub
	
	<Global.System.Data.Linq.Mapping.FunctionAttribute(Name:="dbo.GetDataForXMLTransfer"),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblAppointmentDiary)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblClient)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblClientAddress)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblTitle)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblClientCategory)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblClientProperty)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblClientReferral)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblClientSource)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblCountry)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblPropertySpec)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblCompany)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblDepartment)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyConditionTranslation)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyLanguage)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyMode)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyModeTranslation)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyPackType)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyPackTypeTranslation)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyPreference)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyRoomStandardItem)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyRoomType)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyRoomTypeProperty)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyRoomTypeTranslation)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyStandardItem)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyStandardItemMaterial)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyStandardItemTranslation)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyStandardQuestion)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyStandardQuestionSet)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyStandardQuestionType)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyStandardQuestionTypeAnswer)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblSurveyStandardRoom)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblMaterial)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblVehicleType)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblEmployeeType)),  _
	 Global.System.Data.Linq.Mapping.ResultTypeAttribute(GetType(tblItemCondition))>  _
	Public Function GetMultipleDataForXmlTransfer(ByVal AppointmentID As Integer) As System.Data.Linq.IMultipleResults
		Dim result As System.Data.Linq.IExecuteResult = Me.ExecuteMethodCall(Me, CType(System.Reflection.MethodInfo.GetCurrentMethod,System.Reflection.MethodInfo), AppointmentID)
		Return CType(result.ReturnValue,System.Data.Linq.IMultipleResults)
	End Function
	
	Public Sub New(ByVal connection As String)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As String, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As System.Data.Linq.Mapping.MappingSource)
		MyBase.New(connection, mappingSource)
	End Sub
	
	Public ReadOnly Property tblAppointmentDiaries() As System.Data.Linq.Table(Of tblAppointmentDiary)
		Get
			Return Me.GetTable(Of tblAppointmentDiary)
		End Get
	End Property
	
	Public ReadOnly Property tblTitles() As System.Data.Linq.Table(Of tblTitle)
		Get
			Return Me.GetTable(Of tblTitle)
		End Get
	End Property
	
	Public ReadOnly Property tblClientCategories() As System.Data.Linq.Table(Of tblClientCategory)
		Get
			Return Me.GetTable(Of tblClientCategory)
		End Get
	End Property
	
	Public ReadOnly Property tblClientProperties() As System.Data.Linq.Table(Of tblClientProperty)
		Get
			Return Me.GetTable(Of tblClientProperty)
		End Get
	End Property
	
	Public ReadOnly Property tblClientReferrals() As System.Data.Linq.Table(Of tblClientReferral)
		Get
			Return Me.GetTable(Of tblClientReferral)
		End Get
	End Property
	
	Public ReadOnly Property tblClientSources() As System.Data.Linq.Table(Of tblClientSource)
		Get
			Return Me.GetTable(Of tblClientSource)
		End Get
	End Property
	
	Public ReadOnly Property tblPropertySpecs() As System.Data.Linq.Table(Of tblPropertySpec)
		Get
			Return Me.GetTable(Of tblPropertySpec)
		End Get
	End Property
	
	Public ReadOnly Property tblCompanies() As System.Data.Linq.Table(Of tblCompany)
		Get
			Return Me.GetTable(Of tblCompany)
		End Get
	End Property
	
	Public ReadOnly Property tblDepartments() As System.Data.Linq.Table(Of tblDepartment)
		Get
			Return Me.GetTable(Of tblDepartment)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyConditionTranslations() As System.Data.Linq.Table(Of tblSurveyConditionTranslation)
		Get
			Return Me.GetTable(Of tblSurveyConditionTranslation)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyLanguages() As System.Data.Linq.Table(Of tblSurveyLanguage)
		Get
			Return Me.GetTable(Of tblSurveyLanguage)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyModes() As System.Data.Linq.Table(Of tblSurveyMode)
		Get
			Return Me.GetTable(Of tblSurveyMode)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyModeTranslations() As System.Data.Linq.Table(Of tblSurveyModeTranslation)
		Get
			Return Me.GetTable(Of tblSurveyModeTranslation)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyPackTypes() As System.Data.Linq.Table(Of tblSurveyPackType)
		Get
			Return Me.GetTable(Of tblSurveyPackType)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyPackTypeTranslations() As System.Data.Linq.Table(Of tblSurveyPackTypeTranslation)
		Get
			Return Me.GetTable(Of tblSurveyPackTypeTranslation)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyPreferences() As System.Data.Linq.Table(Of tblSurveyPreference)
		Get
			Return Me.GetTable(Of tblSurveyPreference)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyRoomStandardItems() As System.Data.Linq.Table(Of tblSurveyRoomStandardItem)
		Get
			Return Me.GetTable(Of tblSurveyRoomStandardItem)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyRoomTypes() As System.Data.Linq.Table(Of tblSurveyRoomType)
		Get
			Return Me.GetTable(Of tblSurveyRoomType)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyRoomTypeProperties() As System.Data.Linq.Table(Of tblSurveyRoomTypeProperty)
		Get
			Return Me.GetTable(Of tblSurveyRoomTypeProperty)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyRoomTypeTranslations() As System.Data.Linq.Table(Of tblSurveyRoomTypeTranslation)
		Get
			Return Me.GetTable(Of tblSurveyRoomTypeTranslation)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyStandardItems() As System.Data.Linq.Table(Of tblSurveyStandardItem)
		Get
			Return Me.GetTable(Of tblSurveyStandardItem)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyStandardItemMaterials() As System.Data.Linq.Table(Of tblSurveyStandardItemMaterial)
		Get
			Return Me.GetTable(Of tblSurveyStandardItemMaterial)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyStandardItemTranslations() As System.Data.Linq.Table(Of tblSurveyStandardItemTranslation)
		Get
			Return Me.GetTable(Of tblSurveyStandardItemTranslation)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyStandardQuestions() As System.Data.Linq.Table(Of tblSurveyStandardQuestion)
		Get
			Return Me.GetTable(Of tblSurveyStandardQuestion)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyStandardQuestionSets() As System.Data.Linq.Table(Of tblSurveyStandardQuestionSet)
		Get
			Return Me.GetTable(Of tblSurveyStandardQuestionSet)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyStandardQuestionTypes() As System.Data.Linq.Table(Of tblSurveyStandardQuestionType)
		Get
			Return Me.GetTable(Of tblSurveyStandardQuestionType)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyStandardQuestionTypeAnswers() As System.Data.Linq.Table(Of tblSurveyStandardQuestionTypeAnswer)
		Get
			Return Me.GetTable(Of tblSurveyStandardQuestionTypeAnswer)
		End Get
	End Property
	
	Public ReadOnly Property tblSurveyStandardRooms() As System.Data.Linq.Table(Of tblSurveyStandardRoom)
		Get
			Return Me.GetTable(Of tblSurveyStandardRoom)
		End Get
	End Property
	
	Public ReadOnly Property tblMaterials() As System.Data.Linq.Table(Of tblMaterial)
		Get
			Return Me.GetTable(Of tblMaterial)
		End Get
	End Property
	
	Public ReadOnly Property tblVehicleTypes() As System.Data.Linq.Table(Of tblVehicleType)
		Get
			Return Me.GetTable(Of tblVehicleType)
		End Get
	End Property
	
	Public ReadOnly Property tblEmployeeTypes() As System.Data.Linq.Table(Of tblEmployeeType)
		Get
			Return Me.GetTable(Of tblEmployeeType)
		End Get
	End Property
	
	Public ReadOnly Property tblClients() As System.Data.Linq.Table(Of tblClient)
		Get
			Return Me.GetTable(Of tblClient)
		End Get
	End Property
	
	Public ReadOnly Property tblClientAddresses() As System.Data.Linq.Table(Of tblClientAddress)
		Get
			Return Me.GetTable(Of tblClientAddress)
		End Get
	End Property
	
	Public ReadOnly Property tblItemConditions() As System.Data.Linq.Table(Of tblItemCondition)
		Get
			Return Me.GetTable(Of tblItemCondition)
		End Get
	End Property
	
	Public ReadOnly Property tblCountries() As System.Data.Linq.Table(Of tblCountry)
		Get
			Return Me.GetTable(Of tblCountry)
		End Get
	End Property
End Class
