/*
 * Converts a FigureList to the int[] form of a unit's figure data and back. ToIntArray writes a
 * placeholder length and the count, appends each figure through Figure.WriteToStream, patches the
 * byte length at the front, and packs the bytes into ints. FromIntArray unpacks the ints, skips
 * the length, and reads as many figures as the count says through Figure.ReadFromStream. Every
 * per-kind layout in WriteToStream has to match ReadFromStream field for field, or every figure
 * after the first mismatch is read from the wrong offset.
 */
using System;
using System.Collections.Generic;
using System.IO;

namespace FZ_CustomControl
{
    /// <summary>
    /// A list of figures, and its form in a unit's figure data: a 16-bit byte length and a 16-bit
    /// count, then each figure (Figure.WriteToStream), packed into 32-bit integers.
    /// </summary>
    public class FigureList : List<Figure>
    {
        /// <summary>The unit's figure data of the list.</summary>
        internal int[] ToIntArray()
        {
            using (MemoryStream ms = new MemoryStream())
            {
                BinaryWriter bw = new BinaryWriter(ms);
                // A placeholder for the byte length, which is only known once all the figures are
                // written.
                bw.Write((ushort)0);
                bw.Write((ushort)Count);
                foreach (Figure f in this)
                    f.WriteToStream(bw);
                bw.Flush();
                ms.Position = 0;
                // Rewinding and writing overwrites only the first two bytes with the total length;
                // e.g. one CROSS gives 4 header bytes + 4 kind and flag bytes + 8 point bytes =
                // 16.
                bw.Write((ushort)ms.Length);
                // ToArray returns the whole stream whatever its Position, so the rewind above does
                // not shorten the result.
                byte[] bytes = ms.ToArray();
                // Rounds up to whole ints, and any spare bytes of the last int stay zero; e.g. 16
                // bytes give 4 ints and 18 would give 5.
                int[] data = new int[(bytes.Length + 3) / 4];
                // BlockCopy keeps the bytes in memory order, so on a little-endian machine the
                // first int holds the length in its low 16 bits and the count in its high 16 bits.
                Buffer.BlockCopy(bytes, 0, data, 0, bytes.Length);
                return data;
            }
        }

        /// <summary>The figures of a unit's figure data (an empty list for none or for data it can't read).</summary>
        internal static FigureList FromIntArray(int[] data)
        {
            FigureList list = new FigureList();
            // Null or empty data gives an empty list rather than an error.
            if (data == null || data.Length == 0)
                return list;
            byte[] bytes = new byte[data.Length * 4];
            Buffer.BlockCopy(data, 0, bytes, 0, bytes.Length);
            try
            {
                BinaryReader br = new BinaryReader(new MemoryStream(bytes));
                // The stored length is skipped; only the count drives the loop.
                br.ReadUInt16();
                int count = br.ReadUInt16();
                for (int i = 0; i < count; i++)
                    list.Add(Figure.ReadFromStream(br));
            }
            catch (EndOfStreamException)
            {
            }
            return list;
        }
    }

    public partial class Figure
    {
        /// <summary>
        /// Writes the figure: 16-bit kind, 16-bit flags (1: NOT, 2: arrow), then its points
        /// (a line's four as 16-bit, all others as 32-bit numbers).
        /// </summary>
        public void WriteToStream(BinaryWriter bw)
        {
            // Only the two line kinds carry an arrow; for any other kind bit 2 is always clear.
            bool arrow = (type == FIG_TYPE.LINE && Line.arrow) || (type == FIG_TYPE.LINEW && LineW.arrow);
            bw.Write((ushort)type);
            // Bit 1 marks NOT and bit 2 an arrow, so a NOT line with an arrow writes 3 and a plain
            // OR box writes 0.
            bw.Write((ushort)((mode == DRAW_MODE.NOT ? 1 : 0) | (arrow ? 2 : 0)));
            switch (type)
            {
                case FIG_TYPE.CROSS: Ints(bw, Cross.x, Cross.y); break;
                case FIG_TYPE.LINE:
                    // A LINE stores its points as 16-bit values, so the cast keeps only the low 16
                    // bits; ReadFromStream reads these four as Int16 to match.
                    bw.Write((short)Line.x1); bw.Write((short)Line.y1); bw.Write((short)Line.x2); bw.Write((short)Line.y2);
                    break;
                case FIG_TYPE.LINEW: Ints(bw, LineW.x1, LineW.y1, LineW.x2, LineW.y2, LineW.w); break;
                case FIG_TYPE.BOX: Ints(bw, Box.x1, Box.y1, Box.x2, Box.y2); break;
                case FIG_TYPE.ELLIPSE: Ints(bw, Ellipse.cx, Ellipse.cy, Ellipse.rx, Ellipse.ry); break;
                case FIG_TYPE.CIRCLE: Ints(bw, Circle.cx, Circle.cy, Circle.r); break;
                case FIG_TYPE.CIRCLEW: Ints(bw, CircleW.cx, CircleW.cy, CircleW.r, CircleW.w); break;
                case FIG_TYPE.ARC: Ints(bw, Arc.cx, Arc.cy, Arc.r, Arc.start_th, Arc.end_th); break;
                case FIG_TYPE.ARCW: Ints(bw, ArcW.cx, ArcW.cy, ArcW.r, ArcW.start_th, ArcW.end_th, ArcW.w); break;
                case FIG_TYPE.POLYGON:
                    // The count comes before the point pairs, and ReadFromStream reads it back as
                    // a 32-bit integer.
                    bw.Write(Polygon.PCount);
                    for (int i = 0; i < Polygon.PCount; i++)
                        Ints(bw, Polygon.x[i], Polygon.y[i]);
                    break;
            }
        }

        /// <summary>
        /// Writes each value as a 4-byte little-endian integer, in argument order.
        /// </summary>
        static void Ints(BinaryWriter bw, params int[] values)
        {
            foreach (int v in values)
                bw.Write(v);
        }

        internal static Figure ReadFromStream(BinaryReader br)
        {
            FIG_TYPE type = (FIG_TYPE)br.ReadUInt16();
            int flags = br.ReadUInt16();
            // The stored data has no colour, so every figure read back is green, and any mode
            // other than NOT comes back as OR.
            Figure f = new Figure(type, (flags & 1) != 0 ? DRAW_MODE.NOT : DRAW_MODE.OR, System.Drawing.Color.Green);
            switch (type)
            {
                case FIG_TYPE.CROSS: f.Cross.x = br.ReadInt32(); f.Cross.y = br.ReadInt32(); break;
                case FIG_TYPE.LINE:
                    f.Line.x1 = br.ReadInt16(); f.Line.y1 = br.ReadInt16(); f.Line.x2 = br.ReadInt16(); f.Line.y2 = br.ReadInt16();
                    f.Line.arrow = (flags & 2) != 0;
                    break;
                case FIG_TYPE.LINEW:
                    f.LineW.x1 = br.ReadInt32(); f.LineW.y1 = br.ReadInt32(); f.LineW.x2 = br.ReadInt32(); f.LineW.y2 = br.ReadInt32();
                    f.LineW.w = br.ReadInt32(); f.LineW.arrow = (flags & 2) != 0;
                    break;
                case FIG_TYPE.BOX: f.Box.x1 = br.ReadInt32(); f.Box.y1 = br.ReadInt32(); f.Box.x2 = br.ReadInt32(); f.Box.y2 = br.ReadInt32(); break;
                case FIG_TYPE.ELLIPSE: f.Ellipse.cx = br.ReadInt32(); f.Ellipse.cy = br.ReadInt32(); f.Ellipse.rx = br.ReadInt32(); f.Ellipse.ry = br.ReadInt32(); break;
                case FIG_TYPE.CIRCLE: f.Circle.cx = br.ReadInt32(); f.Circle.cy = br.ReadInt32(); f.Circle.r = br.ReadInt32(); break;
                case FIG_TYPE.CIRCLEW: f.CircleW.cx = br.ReadInt32(); f.CircleW.cy = br.ReadInt32(); f.CircleW.r = br.ReadInt32(); f.CircleW.w = br.ReadInt32(); break;
                case FIG_TYPE.ARC: f.Arc.cx = br.ReadInt32(); f.Arc.cy = br.ReadInt32(); f.Arc.r = br.ReadInt32(); f.Arc.start_th = br.ReadInt32(); f.Arc.end_th = br.ReadInt32(); break;
                case FIG_TYPE.ARCW:
                    f.ArcW.cx = br.ReadInt32(); f.ArcW.cy = br.ReadInt32(); f.ArcW.r = br.ReadInt32();
                    f.ArcW.start_th = br.ReadInt32(); f.ArcW.end_th = br.ReadInt32(); f.ArcW.w = br.ReadInt32();
                    break;
                case FIG_TYPE.POLYGON:
                    // The count is clamped to the capacity of the point arrays so the loop below
                    // stays inside them.
                    f.Polygon.PCount = Math.Min(br.ReadInt32(), f.Polygon.x.Length);
                    for (int i = 0; i < f.Polygon.PCount; i++)
                    {
                        f.Polygon.x[i] = br.ReadInt32();
                        f.Polygon.y[i] = br.ReadInt32();
                    }
                    break;
            }
            return f;
        }
    }
}
