// What the processing-item setting library (007 ProcItemDialog) uses of this library and it
// lacked: the unit's figure data as a figure list and back, and choosing or removing a figure
// of a list by its index.
namespace FZ_CustomControl
{
    /// <summary>Converts a unit's figure data (GetUnitFigure/SetUnitFigure) and figure lists.</summary>
    public static class FigureManager
    {
        public static FigureList CreateFigureList(int[] data)
        {
            return FigureList.FromIntArray(data);
        }

        public static int[] ConvertFigureToIntArray(FigureList list)
        {
            return list.ToIntArray();
        }
    }

    public static class FigureListIndexExtension
    {
        /// <summary>Selects the figure of the index alone (none for an index outside the list).</summary>
        public static void Select(this FigureList list, int index)
        {
            for (int i = 0; i < list.Count; i++)
                list[i].Selected = i == index;
        }

        /// <summary>Removes the figure of the index.</summary>
        public static void Remove(this FigureList list, int index)
        {
            list.RemoveAt(index);
        }
    }
}
