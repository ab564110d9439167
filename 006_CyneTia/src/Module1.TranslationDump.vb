' Builds a tab-separated dump of form and control texts for pasting into a spreadsheet, used to
' prepare translations. For each form from getAllForms, getControls supplies the controls and
' GetAllTooltips finds the form's ToolTip components through reflection. Controls marked
' never-translate are listed by name in an English section. Every other control adds a row for its
' text and one row per non-empty tooltip. Afterwards every collected control and form is disposed.
' getTranslationIndex looks up a controlTranslations entry by form and control name, keeping
' tooltip rows and plain text rows apart.
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Management
Imports CyneTia.JC
Imports CyneTia.JC.Common
Imports QuestionClass

Partial Module Module1

    ' Marks used by the translation script dump: a control whose Tag is cneverTranslate is listed
    ' as untranslatable, and line breaks inside a text are written as cAttention.
    Const cneverTranslate As String = "1"
    Const cAttention As String = "\n"
    Const cForms As String = "Forms: "
    Const cTotalControls As String = ", total controls: "

    ''' <summary>
    ''' One translation row: a control on a form with its translated and English texts; a non-empty
    ''' ToolTipName marks the row as tooltip text rather than control text.
    ''' </summary>
    Structure controlTranslations
        Dim controlName As String
        Dim form As String
        Dim translated As String
        Dim english As String
        Dim ToolTipName As String
    End Structure
    Structure LOGBRUSH
        Dim lbStyle As Integer
        Dim lbColor As Integer
        Dim lbHatch As Integer
    End Structure

    ''' <summary>
    ''' Pairs a ToolTip component with the name of the form field that holds it, so dump rows can
    ''' say which tooltip the text came from.
    ''' </summary>
    Structure ToolTipInfo
        Public Name As String
        Public [ToolTip] As ToolTip
    End Structure

   
#Region "Translation"

    Function getAllControlsForTranslation() As String

        ' The heading of the translatable section; the English list is placed before it in the
        ' returned text.
        Dim resultTranslation As String = "Copy in SpreadSheet" & ControlChars.NewLine
        Dim resultEnglish As String = "Enu\English" & ControlChars.NewLine
        Dim myForm As Form
        Dim allControls As List(Of Control) = New List(Of Control)
        Dim allForms As List(Of Form) = getAllForms()
        Dim ctrls As List(Of Control)


        For Each myForm In allForms

            ctrls = getControls(myForm)

            Dim tooltips As ToolTipInfo() = GetAllTooltips(myForm)


            allControls.AddRange((ctrls))

            For Each c As Control In ctrls
                If c.Name = mdlGeneral.ConstFavoriteButton Or c.Name = mdlGeneral.ConstFavoriteCloseButton Then
                End If


                ' This test and the next are complementary, so each control lands in exactly one
                ' section; a Nothing Tag counts as translatable.
                If Not c.Tag Is Nothing AndAlso c.Tag.ToString = cneverTranslate Then
                    resultEnglish &= myForm.Name & vbTab & c.Name & ControlChars.NewLine
                End If
                If (c.Tag Is Nothing) OrElse Not c.Tag.ToString = cneverTranslate Then

                    Dim text As String
                    If Not c.Text = String.Empty Then
                        text = c.Text
                        ' Only CR+LF pairs are rewritten, so "Save" CrLf "All" becomes "Save\nAll"
                        ' on one spreadsheet row; a lone LF would still break the row.
                        text = text.Replace(ControlChars.CrLf, cAttention)
                        resultTranslation &= myForm.Name & vbTab & c.Name & vbTab & text & ControlChars.NewLine
                    End If
                    ' Each ToolTip on the form is asked about each control, and tooltip rows get a
                    ' fourth column naming the ToolTip field.
                    For Each tt As ToolTipInfo In tooltips
                        Dim tooltipText As String = tt.ToolTip.GetToolTip(c)
                        If Not tooltipText = String.Empty Then
                            resultTranslation &= myForm.Name & vbTab & c.Name & vbTab & tt.Name & vbTab & tooltipText & ControlChars.NewLine
                        End If
                    Next tt
                End If
            Next c
        Next myForm

        MsgBox(cForms & allForms.Count & cTotalControls & allControls.Count & ".", MsgBoxStyle.OkOnly, String.Empty)

        ' Disposal happens only after counting, and the forms cannot be shown again once disposed.
        For Each c As Control In allControls
            c.Dispose()
        Next c
        For Each f As Form In allForms
            f.Dispose()
        Next f

        allForms.Clear()
        allControls.Clear()
        GC.Collect()
        ' Three blank-line breaks separate the never-translate list from the translation rows.
        Return resultEnglish & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine & resultTranslation
    End Function

    Private Function GetAllTooltips(e As Form) As ToolTipInfo()

        Dim tipList As List(Of ToolTipInfo) = New List(Of ToolTipInfo)

        ' DeclaredOnly limits the scan to fields declared on the form's own class, so ToolTips
        ' held in fields of a base form class are not found.
        Dim Fields As FieldInfo() = e.[GetType]().GetFields(BindingFlags.DeclaredOnly Or BindingFlags.[Instance] Or BindingFlags.[Public] Or BindingFlags.NonPublic)

        For Each MyFieldInfo As FieldInfo In Fields
            ' A field that fails to read is skipped, so one bad field does not stop the scan.
            Try
                Dim oControl As Object = MyFieldInfo.GetValue(e)

                If TypeOf oControl Is ToolTip Then
                    Dim info As ToolTipInfo
                    info = New ToolTipInfo
                    info.Name = MyFieldInfo.Name
                    info.ToolTip = CType(oControl, ToolTip)
                    tipList.Add(info)
                End If

            Catch ex As Exception
            End Try
        Next MyFieldInfo
        Return tipList.ToArray
    End Function


    ''' <summary>
    ''' Returns the index of the first entry matching both form and control name, or -1. For
    ''' example, with entries (btnOk, frmMain, no tooltip) and (btnOk, frmMain, "ToolTip1"),
    ''' withTooltip True returns 1 and False returns 0.
    ''' </summary>
    Private Function getTranslationIndex(c As List(Of controlTranslations), controlName As String, form As String, ByVal withTooltip As Boolean) As Long
        Dim i As Long
        Dim toReturn As Long = -1
        If withTooltip Then
            For i = 0 To c.Count - 1
                If c.Item(CInt(i)).controlName = controlName And c.Item(CInt(i)).form = form And Not c.Item(CInt(i)).ToolTipName = String.Empty Then
                    toReturn = i
                    Exit For
                End If
            Next
        Else
            For i = 0 To c.Count - 1
                If c.Item(CInt(i)).controlName = controlName And c.Item(CInt(i)).form = form And c.Item(CInt(i)).ToolTipName = String.Empty Then
                    toReturn = i
                    Exit For
                End If
            Next
        End If
        Return toReturn
    End Function
#End Region

End Module
