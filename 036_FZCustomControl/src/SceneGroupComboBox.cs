/*
 * Combo box filled with scene group titles from FZ_PanDAForm.GetSceneGroupTitle. It maps between
 * the selected text and a group number, taken as the integer before the first '.'.
 */
using System;
using System.Windows.Forms;

using FZ_PanDAForm;

namespace FZ_CustomControl
{
	/// <summary>
	///シーングループコンボボックス
	/// </summary>
	public class SceneGroupComboBox : ComboBox
	{

		/// <summary>
		/// シーングループ一覧への更新
		/// </summary>
		public void RefreshList(bool visibleVoidItems)
		{
			//コンボボックスにグループ番号+グループ名をセットする
			ComboBox gpCombo = new ComboBox() ;
			Items.Clear() ;

			// A throwaway ComboBox is passed by ref to collect the titles, which are then copied
			// into this control.
			FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(ref gpCombo);

			for (int i = 0 ; i < gpCombo.Items.Count ; i++)
			{
				string gpTitle = gpCombo.Items[i].ToString();
				// Empty titles are skipped unless visibleVoidItems is set. In that case they
				// appear as their position plus a dot, e.g. "3.", so SceneGroupNo can still parse
				// them.
				if (gpTitle != "")
				{
					Items.Add(gpTitle) ;
				}
				else
				{
					if (visibleVoidItems)
						Items.Add(i.ToString() + ".") ;
				}
			}
		}

		public void RefreshList()
		{
			RefreshList(false);
		}

		/// <summary>
		/// シーングループ番号
		/// </summary>
		public int SceneGroupNo
		{
			get
			{
				try
				{
					// Parses the text before the first '.', e.g. "3.Intro" gives 3. Text without a
					// leading integer gives -1.
					return int.Parse(this.Text.Split(".".ToCharArray())[0]);
				}catch{}
				return -1;
			}
			set
			{
				// Selects the first item whose prefix parses to value and skips items that don't
				// parse. With no match it selects item 0, or nothing when the list is empty.
				for (int i=Items.Count,j=0;j<i;j++)
				{
					try
					{
						if (value == int.Parse(Items[j].ToString().Split(".".ToCharArray())[0]))
						{
							this.SelectedIndex = j;
							return;
						}
					}
					catch{}
				}
				if (Items.Count>0) { this.SelectedIndex=0;}
			}
		}
	}
}
