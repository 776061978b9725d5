Imports System.Globalization
Imports System.Runtime.CompilerServices

Namespace pelnodexModCommon

    Public Module StringToShortDateStringExtensions

        ''' <summary>
        ''' yyyyMMdd text → "yyyy-MM-dd" ("" for empty or invalid text).
        ''' </summary>
        <Extension>
        Public Function ToShortDateString(ByVal s As String) As String
            Return modCommon.Dtrim(s)
        End Function

    End Module

    Public Class clsIt

        ''' <summary>
        ''' 9-character bed code → "ward/room/bed", e.g. "101010101" → "101/0101/01" (Nothing → "").
        ''' </summary>
        Public Shared Function GetBsCodeStr(ByVal bsCode As String) As String
            Dim s As String = Trim(bsCode & "")
            If s = "" Then Return ""
            If s.Length >= 9 Then Return s.Substring(0, 3) & "/" & s.Substring(3, 4) & "/" & s.Substring(7, 2)
            If IsNumeric(s) Then Return Format(Val(s), "000/0000/00")
            Return s
        End Function

        ''' <summary>
        ''' Codes and names of 특정구분 (ich.ch_etc9).
        ''' </summary>
        Public Shared Function GetDictOf특정구분() As Dictionary(Of String, String)
            Return New Dictionary(Of String, String) From {
                {"1", "폐렴"}, {"2", "패혈증"}, {"3", "ICU"}, {"4", "격리실"}, {"5", "외과적수술"}, {"6", "체내출혈"}}
        End Function

    End Class

    Public Class clsCalcModule

        ''' <summary>
        ''' The part of sYmd..eYmd (eYmd "" = open) that falls in month yyyyMM, as ptSymd..ptEymd;
        ''' both "" when the period does not touch the month.
        ''' </summary>
        Public Shared Sub monthTermSeek(ByVal yyyyMM As String, ByVal sYmd As String, ByVal eYmd As String, ByRef ptSymd As String, ByRef ptEymd As String)
            ptSymd = "" : ptEymd = ""
            Dim first As Date
            If Not Date.TryParseExact(Trim(yyyyMM & "") & "01", "yyyyMMdd", CultureInfo.InvariantCulture, DateTimeStyles.None, first) Then Return
            Dim monthStart As String = Format(first, "yyyyMMdd")
            Dim monthEnd As String = Format(first.AddMonths(1).AddDays(-1), "yyyyMMdd")
            Dim s As String = Trim(sYmd & ""), e As String = Trim(eYmd & "")
            Dim partStart As String = If(String.CompareOrdinal(s, monthStart) > 0, s, monthStart)
            Dim partEnd As String = If(e <> "" AndAlso String.CompareOrdinal(e, monthEnd) < 0, e, monthEnd)
            If String.CompareOrdinal(partStart, partEnd) > 0 Then Return
            ptSymd = partStart
            ptEymd = partEnd
        End Sub

    End Class

    ''' <summary>
    ''' A combo/list item showing Text and carrying Value.
    ''' </summary>
    Public Class csComboItem
        Public Property Text As String = ""
        Public Property Value As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal text As String, ByVal value As String)
            Me.Text = If(text, "")
            Me.Value = If(value, "")
        End Sub

        Public Overrides Function ToString() As String
            Return Text
        End Function
    End Class

    ''' <summary>
    ''' Combos holding text/value items. The items are bound as the combo's DataSource (DisplayMember
    ''' Text, ValueMember Value), so the combo's own SelectedValue returns the value.
    ''' </summary>
    Public Class csCombo

        ''' <summary>
        ''' Adds an item; the items already shown (after a caller's Items.Clear, none) are kept.
        ''' </summary>
        Public Shared Sub ItemsAdd(ByVal combo As ComboBox, ByVal text As String, ByVal value As String)
            Dim list As New List(Of csComboItem)
            For Each o As Object In combo.Items
                Dim item As csComboItem = TryCast(o, csComboItem)
                list.Add(If(item, New csComboItem(o.ToString(), o.ToString())))
            Next
            list.Add(New csComboItem(text, value))

            Dim index As Integer = combo.SelectedIndex
            Dim freeText As String = combo.Text
            combo.DataSource = Nothing
            combo.DisplayMember = "Text"
            combo.ValueMember = "Value"
            combo.DataSource = list
            combo.SelectedIndex = If(index < list.Count, index, -1)
            If index = -1 Then combo.Text = freeText
        End Sub

        ''' <summary>
        ''' Selects the item whose value is value (none when missing); col is the value column (0).
        ''' </summary>
        Public Shared Sub set_SelectedValue(ByVal combo As ComboBox, ByVal col As Integer, ByVal value As String)
            Dim target As String = Trim(value & "")
            For i As Integer = 0 To combo.Items.Count - 1
                If Trim(ValueOf(combo.Items(i))) = target Then
                    combo.SelectedIndex = i
                    Return
                End If
            Next
            combo.SelectedIndex = -1
        End Sub

        ''' <summary>
        ''' Value of the selected item ("" when none); col is the value column (0).
        ''' </summary>
        Public Shared Function get_SelectedValue(ByVal combo As ComboBox, ByVal col As Integer) As String
            If combo.SelectedIndex < 0 OrElse combo.SelectedIndex >= combo.Items.Count Then Return ""
            Return ValueOf(combo.Items(combo.SelectedIndex))
        End Function

        Private Shared Function ValueOf(ByVal item As Object) As String
            Dim ci As csComboItem = TryCast(item, csComboItem)
            If ci IsNot Nothing Then Return ci.Value
            Return If(item Is Nothing, "", item.ToString())
        End Function

    End Class

End Namespace
