/*
 * Wraps the form functions of FZ_FormBase, ProcItemForm and FZ_PanDAForm as static calls that take
 * the form as a base-class reference and cast it. Unit data values are only read or written when
 * the form is a ProcItemForm, the type is UnitData and unitNo is -1; figures with unitNo >= 0 go
 * to static FZ_FormBase functions. Reads return the caller's default value when nothing is read,
 * while writes either swallow errors (SetData) or report a status (TrySetData). The editability
 * checks read the form's "editableData" property into a cached list via GetEditableList and match
 * it with ContainsIgnoreCase, and IsVariableAssigned parses the "inputAssignment" property
 * instead.
 */
using System;
using System.Collections.Generic;
using System.Collections;
using ProcItemForm;
using FZ_PanDAForm;
using FZ_FormBase;

namespace FZ_CustomControl
{
	//
	// FZ_FormBase (ProcItemForm, FZ_PanDAForm, etc) の外部関数 ラップ
	// リフレクションを使わないで外部関数を呼ぶ場合はこちらを使用すること
	//
	internal class FZInterface
	{
		// 値設定
		public static void SetData(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, string dataIdent, int data)
		{
			// The int overload widens to double, so every integer write follows the double path.
			SetData(parentForm, dataType, unitNo, dataIdent, (double)data);
		}

		public static void SetData(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, string dataIdent, double data)
		{
			// Any exception from the casts or the form call is swallowed, so the caller gets no
			// signal of failure; TrySetData has the same routing but reports a status.
			try
			{
				ProcItemForm.ProcItemForm pi = parentForm as ProcItemForm.ProcItemForm;
				FZ_PanDAForm.FZ_PanDAForm pan = parentForm as FZ_PanDAForm.FZ_PanDAForm;

				// A null dataIdent does not equal "" and passes this check.
				if ("" == dataIdent) return;

				// Only a ProcItemForm with UnitData and unitNo -1 is written; every other
				// combination returns without storing anything.
				if (pi != null && dataType == DATATYPE.UnitData && unitNo == -1)
					pi.set_UnitDataN(dataIdent, data);

				if (pan != null)
				{
					switch (dataType)
					{
						case DATATYPE.UnitData:	 break;
						case DATATYPE.SceneData: break;
						case DATATYPE.SystemData: break;
					}
				}
			}
			catch { }	// ignore exception
		}

		public static void SetData(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, string dataIdent, string data)
		{
			try
			{
				ProcItemForm.ProcItemForm pi = parentForm as ProcItemForm.ProcItemForm;
				FZ_PanDAForm.FZ_PanDAForm pan = parentForm as FZ_PanDAForm.FZ_PanDAForm;

				if ("" == dataIdent) return;

				// Same routing as the double overload, writing the text through set_UnitDataS.
				if (pi != null && dataType == DATATYPE.UnitData && unitNo == -1)
					pi.set_UnitDataS(dataIdent, data);

				if (pan != null)
				{
					switch (dataType)
					{
						case DATATYPE.UnitData:	 break;
						case DATATYPE.SceneData:   break;
						case DATATYPE.SystemData:  break;
					}
				}
			}

			catch { }	// ignore exception
		}
		// 値参照

		public static int GetData(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, string dataIdent, int data)
		{
			// The double result is cast to int, truncating toward zero, so a stored 2.7 comes back
			// as 2.
			return (int)GetData(parentForm, dataType, unitNo, dataIdent, (double)data);
		}

		/// <summary>
		/// Unlike SetData there is no try/catch here, so exceptions from the form reach the caller.
		/// </summary>
		public static double GetData(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, string dataIdent, double data)
		{
			ProcItemForm.ProcItemForm pi = parentForm as ProcItemForm.ProcItemForm;
			FZ_PanDAForm.FZ_PanDAForm pan = parentForm as FZ_PanDAForm.FZ_PanDAForm;

			// data is the fallback value, returned whenever nothing is read.
			if ("" == dataIdent)
				return data;

			if (pi != null && dataType == DATATYPE.UnitData && unitNo == -1)
			{
				double d = 0;
				// A status of 0 is taken as success; any other status keeps the caller's default.
				if (pi.GetUnitData(dataIdent, ref d) == 0)
					return d;
				return data;
			}

			else if (pan != null)
			{
				switch (dataType)
				{
					case DATATYPE.UnitData:	 break;
					case DATATYPE.SceneData: break;
					case DATATYPE.SystemData: break;
				}
			}

			return data;
		}

		public static string GetData(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, string dataIdent,
			string data)
		{
			ProcItemForm.ProcItemForm pi = parentForm as ProcItemForm.ProcItemForm;
			FZ_PanDAForm.FZ_PanDAForm pan = parentForm as FZ_PanDAForm.FZ_PanDAForm;

			if ("" == dataIdent)
				return data;

			if (pi != null && dataType == DATATYPE.UnitData && unitNo == -1)
			{
				string s = "";
				// Same rule as the double overload: the string read replaces the default only on
				// status 0.
				if (pi.GetUnitData(dataIdent, ref s) == 0)
					return s;
				return data;
			}

			else if (pan != null)
			{
				switch (dataType)
				{
					case DATATYPE.UnitData:	 break;
					case DATATYPE.SceneData: break;
					case DATATYPE.SystemData: break;
				}
			}

			return data;
		}

		/// <summary>
		/// Returns -1 for a negative figureNo, otherwise the status of the last SetUnitFigure call
		/// made, or 0 when no call applies (a non-UnitData type, unitNo below -1, or unitNo -1 on a
		/// form that is not a ProcItemForm).
		/// </summary>
		public static int SetFigure(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, int figureNo, ref int[] figure)
		{
			int r = 0;

			if (figureNo < 0)
				return -1;

			ProcItemForm.ProcItemForm pi = parentForm as ProcItemForm.ProcItemForm;
			if (pi != null && dataType == DATATYPE.UnitData)
			{
				if (unitNo == -1)
					r = pi.SetUnitFigure(figureNo, ref figure);
				else if (unitNo >= 0)
					r = FZ_FormBase.FZ_FormBase.SetUnitFigure(unitNo, figureNo, ref figure);
			}
			// This switch runs for every form type, so a UnitData write with unitNo >= 0 reaches
			// the static FZ_FormBase.SetUnitFigure even when parentForm is not a ProcItemForm, and
			// its status becomes r.
			switch (dataType)
			{
				case DATATYPE.UnitData:
					if (unitNo >= 0)
						r = FZ_FormBase.FZ_FormBase.SetUnitFigure(unitNo, figureNo, ref figure);
					break;
			}
			return r;
		}

		/// <summary>
		/// type and figure are only changed by the called form functions; when no branch applies,
		/// such as a negative figureNo or a non-UnitData type, they keep the caller's values.
		/// </summary>
		public static void GetFigure(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, int figureNo, ref int type, ref int[] figure)
		{
			if (figureNo < 0)
				return;

			ProcItemForm.ProcItemForm pi = parentForm as ProcItemForm.ProcItemForm;
			if (pi != null && dataType == DATATYPE.UnitData)
			{
				if (unitNo == -1)
					pi.GetUnitFigure(figureNo, ref type, ref figure);
				else if (unitNo >= 0)
					FZ_FormBase.FZ_FormBase.GetUnitFigure(unitNo, figureNo, ref type, ref figure);
			}
			// Runs for every form type, so unitNo >= 0 always reads from the static
			// FZ_FormBase.GetUnitFigure.
			switch (dataType)
			{
				case DATATYPE.UnitData:
					if (unitNo >= 0)
						FZ_FormBase.FZ_FormBase.GetUnitFigure(unitNo, figureNo, ref type, ref figure);
					break;
			}
		}

		/// <summary>
		/// parentForm is not used; a negative unitno yields an empty string without calling
		/// FZ_FormBase.
		/// </summary>
		public static string GetUnitIdent(FZ_FormBase.FZ_FormBase parentForm, int unitno)
		{
			if (unitno >= 0)
				return FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitno);
			return "";
		}


		/// <summary>
		/// Same rule as GetUnitIdent: parentForm is ignored and a negative unitno gives "".
		/// </summary>
		public static string GetUnitTitle(FZ_FormBase.FZ_FormBase parentForm, int unitno)
		{
			if (unitno >= 0)
				return FZ_FormBase.FZ_FormBase.GetUnitTitle(unitno);
			return "";
		}

		/// <summary>
		/// Passes straight to the static item list query; parentForm is not used and the lists are
		/// filled through the ref parameters.
		/// </summary>
		public static int GetUnitList(FZ_FormBase.FZ_FormBase parentForm, int itemKind, ref ArrayList itemTitle, ref ArrayList itemIdent)
		{
			return FZ_FormBase.FZ_FormBase.GetItemList(itemKind, ref itemTitle, ref itemIdent);
		}

		public static string GetText(FZ_FormBase.FZ_FormBase parentForm, string textIdent, string text)
		{
			// textIdent selects a text from the form; the passed text is the fallback for an empty
			// identifier or a null form.
			if ("" != textIdent && parentForm != null)
				return parentForm.GetText(textIdent);
			return text;
		}


		// 値設定(戻り値あり)
		public static int TrySetData(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, string dataIdent, int data)
		{
			return TrySetData(parentForm, dataType, unitNo, dataIdent, (double)data);
		}

		/// <summary>
		/// Same routing as SetData, but returns pi.SetUnitData's status for the written case, 0
		/// when nothing is written (including an empty dataIdent), and -1 when an exception was
		/// caught.
		/// </summary>
		public static int TrySetData(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, string dataIdent, double data)
		{
			try
			{
				ProcItemForm.ProcItemForm pi = parentForm as ProcItemForm.ProcItemForm;
				FZ_PanDAForm.FZ_PanDAForm pan = parentForm as FZ_PanDAForm.FZ_PanDAForm;

				if ("" == dataIdent) return 0;

				if (pi != null && dataType == DATATYPE.UnitData && unitNo == -1)
					return pi.SetUnitData(dataIdent, data);

				if (pan != null)
				{
					switch (dataType)
					{
						case DATATYPE.UnitData:	 break;
						case DATATYPE.SceneData: break;
						case DATATYPE.SystemData: break;
					}
				}
				return 0;
			}

			catch { }   // ignore exception
			return -1;
		}

		/// <summary>
		/// Same status rules as the double overload, passing the text to SetUnitData.
		/// </summary>
		public static int TrySetData(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, int unitNo, string dataIdent, string data)
		{
			try
			{
				ProcItemForm.ProcItemForm pi = parentForm as ProcItemForm.ProcItemForm;
				FZ_PanDAForm.FZ_PanDAForm pan = parentForm as FZ_PanDAForm.FZ_PanDAForm;

				if ("" == dataIdent) return 0;

				if (pi != null && dataType == DATATYPE.UnitData && unitNo == -1)
					return pi.SetUnitData(dataIdent, data);

				if (pan != null)
				{
					switch (dataType)
					{
						case DATATYPE.UnitData:	 break;
						case DATATYPE.SceneData:   break;
						case DATATYPE.SystemData:  break;
					}
				}
				return 0;
			}

			catch { }	// ignore exception
			return -1;
		}

		// 編集可能なアイテムのリストをprocItemのプロパティから取得
		private static List<string> editableList = new List<string>();
		/// <summary>
		/// editableList and editableListOwner form a one-entry cache shared by all callers: the
		/// list belongs to the ProcItemForm held in editableListOwner.
		/// </summary>
		private static ProcItemForm.ProcItemForm editableListOwner = null;
		/// <summary>
		/// Entries are upper-cased before splitting, so "idle.pv;sv" gives "IDLE.PV" and "SV". The
		/// returned list is the cached instance itself, so changes made by a caller alter what
		/// later calls see.
		/// </summary>
		public static List<string> GetEditableList(ProcItemForm.ProcItemForm procItem)
		{
			// The list is filled once for the procItem passed in, and read again when a different
			// procItem is passed. An empty result (missing property or empty value) leaves it
			// empty, so it is read again on the next call.
			if (!object.ReferenceEquals(editableListOwner, procItem))
			{
				editableList = new List<string>();
				editableListOwner = procItem;
			}
			if (editableList.Count == 0)
			{
				string data = "";

				// プロパティ名 "editableData" を取得して editableList に読み込み
				// "idle.pv; sv; mv" などとあらかじめ設定しておく
				if (procItem.GetUnitData("editableData", ref data) == 0)
				{
					string[] editableData = data.ToUpper().Split(';');
					editableList.AddRange(editableData);
				}

			}

			return editableList;
		}

		// 入力可能変数 [[[
		public static bool IsEditableParameter(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, string dataIdent)
		{
			// When verifyFusionForm is false every parameter counts as editable; otherwise the
			// check runs with zero padding treated as significant.
			if (SharedClass.verifyFusionForm() == true)
				return IsEditableParameter(parentForm, dataType, ref dataIdent, false);
			return true;
		}

		// 編集可能なパラメタの存在をチェック
		public static bool IsEditableParameter(
			FZ_FormBase.FZ_FormBase	parentForm,
			DATATYPE				dataType,
			ref string				dataIdent,
			bool                    zeroPaddingIgnored
			)
		{
			// Every uncertain case answers true: not a Fusion form, no ProcItemForm, an empty
			// identifier, a data type other than UnitData or UnitData_unset, or an exception. Only
			// unit data is actually checked against the editable list.
			if (SharedClass.verifyFusionForm() == true)
			{
				try
				{
					ProcItemForm.ProcItemForm src = parentForm as ProcItemForm.ProcItemForm;
					if (src == null) return true;  // 指定なし
					if (dataIdent == "") return true;	// 指定なし

					switch (dataType)
					{
						case DATATYPE.UnitData:
						case DATATYPE.UnitData_unset:
							List<string> editableList = GetEditableList(src);
							// The list holds upper-cased text and ContainsIgnoreCase ignores case,
							// so "allEditable" matches a stored "ALLEDITABLE". With
							// zeroPaddingIgnored, dataIdent "pv10" matches a stored "PV00010".
							if (editableList.ContainsIgnoreCase("allEditable", zeroPaddingIgnored)) return true; // 編集可能なアイテムにallEditableが指定されている場合はすべて編集可能
							if (editableList.ContainsIgnoreCase(dataIdent, zeroPaddingIgnored)) return true;
							else return false;
					}
					return true;
				}

				catch
				{
					return true;    // ignore exception
				}
			}
			else
			{
				return true;
			}
		}

		// 編集可能な作図エレメントの存在をチェック
		public static bool IsEditableFigure(
			FZ_FormBase.FZ_FormBase	parentForm,		// FormName
			DATATYPE				dataType,		// FormKind
			int						dataid_fig		// 配置エレメント数 or FigNo
		)
		{
			if (SharedClass.verifyFusionForm() == true)
			{
				try
				{
					// dataType is not consulted; any form that is not a ProcItemForm and any
					// negative figure number count as editable.
					ProcItemForm.ProcItemForm src = parentForm as ProcItemForm.ProcItemForm;
					if (src == null) return true;   // 指定なし
					if (dataid_fig < 0) return true;// 指定なし

					List<string> editableList = GetEditableList(src);
					if (editableList.ContainsIgnoreCase("allEditable", false)) return true;	// 編集可能なアイテムにallEditableが指定されている場合はすべて編集可能
					// The key is "figure" plus the number, so 3 gives "figure3", matched against a
					// stored "FIGURE3". Zero padding is not ignored here, so "FIGURE03" would not
					// match 3.
					if (editableList.ContainsIgnoreCase(string.Format("figure{0}", dataid_fig), false)) return true;
					else return false;
				}

				catch
				{
					return true;	// ignore exception
				}
			}
			else
			{
				return true;
			}
		}
		// ]]]

		// 入力可能変数かどうかを判定
		public static bool IsVariableAssigned(
			FZ_FormBase.FZ_FormBase	parentForm,		// FormName
			DATATYPE				dataType,		// FormKind
			string					dataIdent		// DataID
		)
		{
			// Zero padding is significant for this overload.
			return IsVariableAssigned(parentForm, dataType, dataIdent, false);
		}

		public static bool IsVariableAssigned(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, string dataIdent, bool zeroPaddingIgnored)
		{
			// Unlike the editability checks, every missing input answers false: no ProcItemForm,
			// an empty identifier, a non-unit data type, or no readable inputAssignment.
			ProcItemForm.ProcItemForm	src				= parentForm as ProcItemForm.ProcItemForm;
			if( src == null ) return false;  // 指定なし
			if( dataIdent == "" ) return false;	// 指定なし

			switch (dataType)
			{
				case DATATYPE.UnitData:
				case DATATYPE.UnitData_unset:
					string inputAssignment = "";    // プロパティ名 "inputAssignment" の値 "pv:proc.PV;..." を取り出す
					if (src.GetUnitData("inputAssignment", ref inputAssignment) != 0) return false; // "inputAssignment"がない ==> 連動しているものがない ==> 入力不可
					string[] inputAssignmentDefinitions = inputAssignment.Split(';');    // ";"で区切って配列に分割
					foreach (string inputAssignmentDefinition in inputAssignmentDefinitions)
					{
						// Only definitions with exactly one colon count. From
						// "pv:proc.PV;sv:proc.SV" the identifier "SV" matches the second left
						// side, while "a:b:c" or an empty piece after a final ";" is skipped.
						string[] elements = inputAssignmentDefinition.Split(':');    // ":"で区切って要素を左右に分割し
						if (elements.Length == 2) {
							if (zeroPaddingIgnored)
							{
								// Both sides are upper-cased before normalization, so "pv010" and
								// "PV10" compare equal as "PV10".
								if (RemoveZeroPadding(elements[0].ToUpper()) == RemoveZeroPadding(dataIdent.ToUpper())) return true;   // 左辺にdataIdentと一致する要素があれば入力可能と判定（大文字・小文字は同一視）
							}
                            else {
								if (elements[0].ToUpper() == dataIdent.ToUpper()) return true;   // 左辺にdataIdentと一致する要素があれば入力可能と判定（大文字・小文字は同一視）
							}
						}
					}
					return false;
			}
			return false;
		}


		public static string RemoveZeroPadding(string text)
		{
			// Key takes everything up to the last non-digit and No takes the trailing digits. For
			// "pv00010", Key is "pv" and No is "00010", which parses to 10 and gives "pv10";
			// "pv000" gives "pv0". Text that is all digits or has no trailing digits does not
			// match and comes back unchanged.
			System.Text.RegularExpressions.Regex r = new System.Text.RegularExpressions.Regex(@"(?<Key>.*\D)(?<No>\d+$)");
			System.Text.RegularExpressions.Match m = r.Match(text);
			if (m.Success)
			{
				m.Result("${Key}");
				int index = -1;
				// A digit run beyond int range makes int.Parse throw OverflowException, which
				// propagates to the caller.
				index = int.Parse(m.Result("${No}"));
				return string.Format("{0}{1}", m.Result("${Key}"), index);
			}
			return text;
		}

		/// <summary>
		/// ProcItemの一覧ウィンドウで指定されたパラメタを指定したプロパティの状態で表示
		/// </summary>
		/// <param name="parentForm"></param>
		/// <param name="dataType"></param>
		/// <param name="dataIdent"></param>
		/// <returns>0:正常、-1:失敗</returns>
		public static int JumpToParameterList(FZ_FormBase.FZ_FormBase parentForm, DATATYPE dataType, string dataIdent)
		{
			// An empty dataIdent returns -1 before the form type is checked; otherwise only a
			// ProcItemForm with a unit data type forwards the request and returns its status.
			ProcItemForm.ProcItemForm pi		= parentForm as ProcItemForm.ProcItemForm;
			if( dataIdent == "" ) return -1;	// 指定なし
			if( pi != null )
			{
				if (dataType == DATATYPE.UnitData || dataType == DATATYPE.UnitData_unset)
					return pi.JumpToParameterList(dataIdent);
			}

			return -1;
		}

		/// <summary>
		/// ProcItemの一覧ウィンドウで指定されたパラメタの名称を取得
		/// </summary>
		/// <param name="parentForm"></param>
		/// <param name="dataIdent"></param>
		/// <returns></returns>
		public static string GetListedParameterName(FZ_FormBase.FZ_FormBase parentForm, string dataIdent)
		{
			// Any form other than a ProcItemForm yields an empty name.
			ProcItemForm.ProcItemForm pi = parentForm as ProcItemForm.ProcItemForm;
			if (pi != null)
				return pi.GetListedParameterName(dataIdent);

			return "";
		}

		/// <summary>
		/// 「オペレータ操作禁止」のビットを取得
		/// </summary>
		public static int GetOperationDisabled(FZ_FormBase.FZ_FormBase parentForm)
		{
			// A form that is not a ProcItemForm reports 0, meaning no bits are set.
			int	ret = 0;

			ProcItemForm.ProcItemForm	pi		= parentForm as ProcItemForm.ProcItemForm;
			if (pi != null)
			{
				ret = pi.GetOperationDisabled();
			}
			return ret;
		}
	}
}
