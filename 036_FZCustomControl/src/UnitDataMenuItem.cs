using System.Windows.Forms;

namespace FZ_CustomControl
{
	/// <summary>
	/// UnitDataMenuItem の概要の説明です。
	/// </summary>
	public class UnitDataMenuItem : MenuItem
	{
		/// <summary>
		/// データ取得時のIdent
		/// </summary>
		public string DataIdent = "";
		
		/// <summary>
		/// DataIdent starts as an empty string until a caller assigns it.
		/// </summary>
		public UnitDataMenuItem()
		{
		}
	}
}
