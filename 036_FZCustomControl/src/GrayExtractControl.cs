namespace FZ_CustomControl
{
    /// <summary>
    /// The gray level range of a binarization: lower and upper level between 0 and MaxLevel, as
    /// a limit slider.
    /// </summary>
    public class GrayExtractControl : LimitSlider
    {
        public GrayExtractControl()
        {
            DecimalDigits = 0;
            MinValue = 0;
            MaxLevel = 255;
        }

        /// <summary>The highest gray level (255 for 8-bit images).</summary>
        public int MaxLevel
        {
            get { return (int)MaxValue; }
            set { MaxValue = value; }
        }
    }
}
