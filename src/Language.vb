' Translates the visible text of Windows Forms controls and message strings from a resource set
' whose culture comes from the "Language" application setting. dilSecimi stores the culture and
' ResourceManager in the shared fields dil and rm, retitles the form, then calls degis, which
' walks the control tree and passes each control to a type-specific *_degis routine. degis reads
' those fields, so it works only after dilSecimi has set them.
Imports Microsoft.VisualBasic

Public Class Language
    Dim dil As Globalization.CultureInfo
    Dim rm As Resources.ResourceManager
	Dim yok As String
	''' <summary>
	''' Returns the trimmed resource text for gelen_ID, or an empty string when the ID is blank or
	''' has no entry. GetType(gelenForm) names the gelenForm class, not the parameter, so lookups
	''' use that class's assembly.
	''' </summary>
	Function MsgBox_Mesaj(ByVal gelenForm As Form, ByVal gelen_ID As String) As String
		If gelen_ID.Trim <> "" Then

			Dim msg As String
			Dim str As String
			Dim myAssembly As System.Reflection.Assembly = GetType(gelenForm).Assembly

			str = Configuration.ConfigurationManager.AppSettings("Language").ToString
			dil = Globalization.CultureInfo.CreateSpecificCulture(str)

			' This local rm shadows the field, so a message lookup never changes the manager degis
			' uses.
			Dim rm As New Resources.ResourceManager("IXVERA.Login", myAssembly)
			' GetString gives Nothing for a missing key; appending a space turns that into " ", so
			' Trim yields "" and the Else branch runs instead of failing.
			msg = rm.GetString(gelen_ID, dil) & " "
			If msg.ToString.Trim <> "" Then
				MsgBox_Mesaj = msg.ToString.Trim
			Else
				MsgBox_Mesaj = ""
		    End If
        Else
            MsgBox_Mesaj = ""
        End If

    End Function

    Sub dilSecimi(ByVal gelenForm As Form)
        Dim str As String
        Dim myAssembly As System.Reflection.Assembly = GetType(gelenForm).Assembly

        str = Configuration.ConfigurationManager.AppSettings("Language").ToString
        ' CreateSpecificCulture turns a neutral setting such as "tr" into a specific culture such
        ' as tr-TR.
        dil = Globalization.CultureInfo.CreateSpecificCulture(str)
        rm = New Resources.ResourceManager("IXVERA.Login", myAssembly)

        Call form_degis(gelenForm, rm, dil)

        degis(gelenForm)

    End Sub

    Sub degis(ByVal gelen As Object)

        ' Only the listed types are handled, and other controls are skipped. Container types
        ' recurse, so nested controls are reached at any depth.
        For Each Ctrl As Control In gelen.Controls
              If TypeOf (Ctrl) Is Button Then
                    Call button_degis(Ctrl, rm, dil)
                ElseIf TypeOf (Ctrl) Is Label Then
                    Call label_degis(Ctrl, rm, dil)
                ElseIf TypeOf (Ctrl) Is ComboBox Then
                    Call combo_degis(Ctrl, rm, dil)
                ElseIf TypeOf (Ctrl) Is CheckBox Then
                    Call Check_degis(Ctrl, rm, dil)
                ElseIf TypeOf (Ctrl) Is DataGridView Then
                    Call datagrid_degis(Ctrl, rm, dil)

                ElseIf TypeOf (Ctrl) Is TableLayoutPanel Then
                    degis(Ctrl)
                ElseIf TypeOf (Ctrl) Is GroupBox Then
                    degis(Ctrl)
                ElseIf TypeOf (Ctrl) Is Panel Then
                    degis(Ctrl)
                ElseIf TypeOf (Ctrl) Is FlowLayoutPanel Then
                    degis(Ctrl)
                ElseIf TypeOf (Ctrl) Is TabControl Then
                    degis(Ctrl)
                ElseIf TypeOf (Ctrl) Is SplitContainer Then
                    degis(Ctrl)

                End If
            Next
    End Sub


    '----------- COMBOBOX ---------------
    Friend Sub combo_degis(ByRef combo As ComboBox, ByVal rm As Resources.ResourceManager, ByVal dil As Globalization.CultureInfo)
        ' Only combo boxes whose names start with "d_" are rebuilt.
        If combo.Name.Substring(0, 2) = "d_" Then
            Dim deger As String
            Dim combo_say As Integer
            Dim i As Integer

            ' The count is read before Clear because it sets how many numbered keys are tried.
            ' Example: "d_Tip" with 3 items is refilled from keys ending "_0", "_1" and "_2", and
            ' keys without text are dropped, so the list can shrink.
            combo_say = combo.Items.Count - 1
            combo.Items.Clear()
			For i = 0 To combo_say
				deger = rm.GetString(genleDegiskenler.harf_degis(LCase(combo.Name.ToString)) & "_" & i, dil) & " "
				If deger.ToString.Trim <> "" Then
					combo.Items.Add(deger.ToString.Trim)
                End If
            Next i
        End If
    End Sub

    '----------- CHECKBOX ----------------
    Friend Sub Check_degis(ByRef checkX As CheckBox, ByVal rm As Resources.ResourceManager, ByVal dil As Globalization.CultureInfo)
        Dim deger As String
        ' Tries the key built from the lowercased name first, then the name as written; if both
        ' are empty, the current text stays.
        deger = rm.GetString(genleDegiskenler.harf_degis(LCase(checkX.Name.ToString)), dil) & " "
        If deger.ToString.Trim <> "" Then
            checkX.Text = deger.ToString.Trim
        Else
            deger = rm.GetString(checkX.Name.ToString, dil) & " "
            If deger.ToString.Trim <> "" Then
                checkX.Text = deger.ToString.Trim
            End If
        End If
    End Sub

    '---------- LABEL -----------------------
    Friend Sub label_degis(ByRef Labelx As Label, ByVal rm As Resources.ResourceManager, ByVal dil As Globalization.CultureInfo)
        Dim deger As String
		' Labels are looked up only by their exact name.
		deger = rm.GetString(Labelx.Name.ToString, dil) & " "
        If deger.ToString.Trim <> "" Then
            Labelx.Text = deger.ToString.Trim
        Else
			deger = rm.GetString(Labelx.Name.ToString, dil) & " "
            If deger.ToString.Trim <> "" Then
                Labelx.Text = deger.ToString.Trim
            End If
        End If

		' Applied whether or not a translation was found.
		If Labelx.Name = "kapat" Then
			Labelx.ForeColor = Color.Red
			Labelx.Cursor = Cursors.Hand
		End If
	End Sub
    '----------- BUTTON ----------------
    Friend Sub button_degis(ByRef buton As System.Windows.Forms.Button, ByVal rm As Resources.ResourceManager, ByVal dil As Globalization.CultureInfo)
        Dim deger As String
        ' Same two-key fallback as Check_degis.
        deger = rm.GetString(genleDegiskenler.harf_degis(LCase(buton.Name.ToString)), dil) & " "
        If deger.ToString.Trim <> "" Then
            buton.Text = deger.ToString.Trim
        Else
            deger = rm.GetString(buton.Name.ToString, dil) & " "
            If deger.ToString.Trim <> "" Then
                buton.Text = deger.ToString.Trim
            End If
        End If
    End Sub

    '----------- FORM ----------------
    Friend Sub form_degis(ByRef frm As Form, ByVal rm As Resources.ResourceManager, ByVal dil As Globalization.CultureInfo)
        Dim deger As String
        deger = rm.GetString(genleDegiskenler.harf_degis(LCase(frm.Name.ToString)), dil) & " "
        If deger.ToString.Trim <> "" Then
            frm.Text = deger.ToString.Trim
        Else
            deger = rm.GetString(frm.Name.ToString, dil) & " "
            If deger.ToString.Trim <> "" Then
                frm.Text = deger.ToString.Trim
            End If
        End If

    End Sub

    '----------- DATAGRID -----------------------
    Friend Sub datagrid_degis(ByRef dtgrd As DataGridView, ByVal rm As Resources.ResourceManager, ByVal dil As Globalization.CultureInfo)
        Dim sayi As Integer
        Dim deger As String

        For sayi = 0 To dtgrd.Columns.Count - 1
            ' Mid is 1-based, so character 6 of "FIYAT3" is "3", and fiyat_isimleri(3) becomes the
            ' header.
            If dtgrd.Columns(sayi).HeaderText.ToString = "FIYAT1" Or dtgrd.Columns(sayi).HeaderText.ToString = "FIYAT2" Or dtgrd.Columns(sayi).HeaderText.ToString = "FIYAT3" Or dtgrd.Columns(sayi).HeaderText.ToString = "FIYAT4" Or dtgrd.Columns(sayi).HeaderText.ToString = "FIYAT5" Then
				dtgrd.Columns(sayi).HeaderText = genleDegiskenler.fiyat_isimleri(CInt(Mid(dtgrd.Columns(sayi).HeaderText.ToString, 6, 1))).ToString
			Else
                ' Other headers use their current text as the key, so a second pass looks up the
                ' text that was already translated.
                deger = rm.GetString(genleDegiskenler.harf_degis(LCase(dtgrd.Columns(sayi).HeaderText.ToString)), dil) & " "
                If deger.ToString.Trim <> "" Then
                    dtgrd.Columns(sayi).HeaderText = deger.ToString.Trim
                Else
                    deger = rm.GetString(dtgrd.Columns(sayi).HeaderText.ToString, dil) & " "
                    If deger.ToString.Trim <> "" Then
                        dtgrd.Columns(sayi).HeaderText = deger.ToString.Trim
                    End If
                End If
            End If
        Next sayi

    End Sub

End Class
