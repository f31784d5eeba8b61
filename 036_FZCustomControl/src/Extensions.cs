/*
 * Tests whether a string sequence contains a target, ignoring case. It can also strip leading
 * zeros from trailing digit runs on both sides through FZInterface.RemoveZeroPadding, so numbered
 * identifiers match regardless of padding.
 */
using System.Collections.Generic;

namespace FZ_CustomControl
{
	// Extension Method ********************* 
	internal static class Extensions
	{
		// zeroPaddingIgnored = true は、アイテムを番号昇順で扱うパーツがtargetを検索するのに使う
		// つまり、入力データが（たとえば）"pv10"で、アイテム名が(たとえば) "pv00010"
		public static bool ContainsIgnoreCase(this IEnumerable<string> list, string target, bool zeroPaddingIgnored)
        {
			if(zeroPaddingIgnored)
            {
				foreach (var item in list)
				{
					// Both sides are normalized for each item, so "pv10" and "pv00010" both become
					// "pv10" and match; an empty list returns false.
					if (string.Compare(FZInterface.RemoveZeroPadding(item), FZInterface.RemoveZeroPadding(target), true) == 0)
						return true;
				}
			}
            else
            {
				foreach (var item in list)
				{
					if (string.Compare(item, target, true) == 0)
						return true;
				}
			}
			return false;
		}
	}
	// **************************************


}
