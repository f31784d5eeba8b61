/*
 * Holds a designer component container that InitializeComponent creates, and nothing else.
 */
using System.Windows.Forms;

namespace FZ_CustomControl
{
    internal class UnitFLow
    {
        /// <summary> 
        /// 必要なデザイナ変数です。
        /// </summary>
        private System.ComponentModel.IContainer components;


        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
        }
    }
}
