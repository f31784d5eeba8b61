/*
 * Carries an int array of figure data and two flags to the handlers of a figure-changing event.
 * Result starts true and Handled starts false, and handlers may set both. FigureData is fixed at
 * construction and returns the caller's own array reference.
 */
using System;

namespace FZ_CustomControl
{
    public class FigureChangingEventArgs : EventArgs
    {
        bool m_handled;
        int[] m_figure;
        bool m_result = true;
        public FigureChangingEventArgs(int[] figureData)
        {
            m_handled = false;
            m_result = true;
            m_figure = figureData;
        }

        /// <summary>
        /// 핸들러를 덮어 씌우는가?
        /// </summary>
        public bool Handled
        {
            get { return m_handled; }
            set { m_handled = value; }
        }
        public bool Result
        {
            get { return m_result; }
            set { m_result = value; }
        }
        public int[] FigureData
        {
            get { return m_figure; }
        }
    }
}
