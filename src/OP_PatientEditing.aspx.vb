' Holds page state for patient editing: helper and domain objects, tables and a string list,
' created anew with each page instance.
Imports System.Data
Imports CylazaFx40.Cylaza.Infrastructure.Simple
Imports CylazaFx40.Cylaza.Core
Imports SwiftAndroid.EHRInt
Imports System.Collections.Generic

Partial Public Class OP_PatientEditing
    Inherits System.Web.UI.Page

    Dim _genfun As New GenFunction()
    Dim _registrationBLL As New Cylaza.Mediware.CAS.Domain.RegistrationBLL()
    Dim _settingsBLL As New Cylaza.Mediware.CAS.Domain.SettingsBLL()
    Dim objopbill As New Cylaza.Mediware.CAS.Domain.OPBillBLL
    ''' <summary>
    ''' These tables start with no columns or rows.
    ''' </summary>
    Dim _dt As New DataTable
    Dim _dtPatient As New DataTable
    Dim dtMandatory As New DataTable
    Dim ctrlId As New List(Of String)

    ''' <summary>
    ''' The field initializers above run before this empty body.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
