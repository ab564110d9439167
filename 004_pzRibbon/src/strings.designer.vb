Option Strict On
Option Explicit On

Imports System

Friend Module Strings
	Private resourceMan As Global.System.Resources.ResourceManager
	Private resourceCulture As Global.System.Globalization.CultureInfo
	Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
		Get
			If Object.ReferenceEquals(resourceMan, Nothing) Then
				Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("pzRibbon.strings", GetType(Strings).Assembly)
				resourceMan = temp
			End If
			Return resourceMan
		End Get
	End Property
	Friend Property Culture() As Global.System.Globalization.CultureInfo
		Get
			Return resourceCulture
		End Get
		Set(ByVal value As Global.System.Globalization.CultureInfo)
			resourceCulture = value
		End Set
	End Property
	Friend ReadOnly Property RibbonButtonPatentTerms() As String
		Get
			Return ResourceManager.GetString("RibbonButtonPatentTerms", resourceCulture)
		End Get
	End Property
	Friend ReadOnly Property RibbonGroupBoxPatentTerms() As String
		Get
			Return ResourceManager.GetString("RibbonGroupBoxPatentTerms", resourceCulture)
		End Get
	End Property
	Friend ReadOnly Property RibbonTabControlPatentTerms() As String
		Get
			Return ResourceManager.GetString("RibbonTabControlPatentTerms", resourceCulture)
		End Get
	End Property
End Module
