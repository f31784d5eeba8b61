Module ViewCommon

	'タイトルペインの色定義.
	Public COLOR_TITLE_NORMAL As Color = Color.FromArgb(185, 209, 234)
	Public COLOR_TITLE_TEMPLATE As Color = Color.FromArgb(255, 192, 128)
	Public COLOR_TITLE_BASESYSTEM As Color = Color.FromArgb(192, 255, 192)

	''' <summary>
	''' 子コントロールのプロパティを設定.
	''' </summary>
	''' <param name="control"></param>
	''' <param name="font"></param>
	''' <remarks></remarks>
	Public Sub SetChildControlFont(ByVal control As Control, ByVal font As Font)

		control.Font = font

		Dim child_control As Control
		' Recurses depth first through every descendant, so each control in the tree gets the
		' font set explicitly.
		For Each child_control In control.Controls

			SetChildControlFont(child_control, font)

		Next

	End Sub

	''' <summary>
	''' 子コントロールのプロパティを設定.
	''' (DoubleBufferedプロパティのみ)
	''' </summary>
	''' <param name="control"></param>
	''' <remarks></remarks>
	Public Sub SetChildDoubleBuffered(ByVal control As Control, ByVal value As Boolean)

		Try

			' DoubleBuffered is a protected property, so it can only be set through reflection
			' with NonPublic and Instance.
			control.GetType().InvokeMember("DoubleBuffered", _
					System.Reflection.BindingFlags.NonPublic Or _
						System.Reflection.BindingFlags.SetProperty Or _
							System.Reflection.BindingFlags.Instance, _
								Nothing, control, New Object() {value})

			' If one control fails, the exception is swallowed and that control's children are
			' skipped too.
			Dim child_control As Control
			For Each child_control In control.Controls

				SetChildDoubleBuffered(child_control, value)

			Next

		Catch ex As Exception

		End Try

	End Sub

	''' <summary>
	''' 文字列省略 (3点付き)
	''' </summary>
	''' <param name="source"></param>
	''' <param name="length"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetOmittedString(ByVal source As String, ByVal length As Integer) As String

		Dim outstr As String = source

		' No text is cut when source fits. A longer one can end up length + 3 long: ("abcdef",
		' 4) gives "abcd...". The length must not be negative.
		If source.Length > length Then

			outstr = source.Substring(0, length) + "..."

		End If

		Return outstr

	End Function

End Module

''' <summary>
''' コネクションタイプ
''' </summary>
''' <remarks></remarks>
Enum ConnectionType
	Normal = 0			'通常線.
	Branch				'分岐
	GotoBranch			'分岐線.
	Parallel			'並列線.
	[Break]				'ブレーク
	BranchExtend				'拡張分岐線.
End Enum
