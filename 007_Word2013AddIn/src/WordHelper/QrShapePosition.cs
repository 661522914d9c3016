/*
 * Takes a snapshot of a Word shape's placement, size, rotation and visibility, and can write those
 * values back onto a shape. The constructor copies them from one shape and WriteTo assigns them to
 * another, or to the same one after it was changed. The properties can be edited between the two
 * calls to adjust the layout.
 */
using System;
using Word = Microsoft.Office.Interop.Word;


namespace WordHelper
{
    class QrShapePosition
    {
        #region Constructors
        public QrShapePosition()
        {

        }
        public QrShapePosition(Word.Shape shape)
        {
            // Anchor is only read; WriteTo does not restore it, so the target shape keeps its own
            // anchor.
            this.Anchor = shape.Anchor;
            this.RelativeVerticalPosition = shape.RelativeVerticalPosition;
            this.RelativeHorizontalPosition = shape.RelativeHorizontalPosition;
            this.RelativeHorizontalSize = shape.RelativeHorizontalSize;
            this.RelativeVerticalSize = shape.RelativeVerticalSize;
            this.Top = shape.Top;
            this.Left = shape.Left;
            this.Width = shape.Width;
            this.Height = shape.Height;
            this.WidthRelative = shape.WidthRelative;
            this.HeightRelative = shape.HeightRelative;
            this.Rotation = shape.Rotation;
            this.Visible = shape.Visible;
        }
        #endregion

        #region Methods
        public void WriteTo(Word.Shape shape)
        {
            // The relative frames are set before Top, Left, Width and Height, because Word
            // measures those values against the frames; setting the frames afterwards could move
            // the shape away from the copied coordinates.
            shape.RelativeVerticalPosition = this.RelativeVerticalPosition;
            shape.RelativeHorizontalPosition = this.RelativeHorizontalPosition;
            shape.RelativeHorizontalSize = this.RelativeHorizontalSize;
            shape.RelativeVerticalSize = this.RelativeVerticalSize;
            shape.Top = this.Top;
            shape.Left = this.Left;
            shape.Width = this.Width;
            shape.Height = this.Height;
            shape.WidthRelative = this.WidthRelative;
            shape.HeightRelative = this.HeightRelative;
            shape.Rotation = this.Rotation;
            shape.Visible = this.Visible;
        }
        #endregion

        #region Properties
        public Object Anchor { get; private set; }
        public Word.WdRelativeVerticalPosition RelativeVerticalPosition { get; set; }
        public Word.WdRelativeHorizontalPosition RelativeHorizontalPosition { get; set; }
        public Word.WdRelativeHorizontalSize RelativeHorizontalSize { get; set; }
        public Word.WdRelativeVerticalSize RelativeVerticalSize { get; set; }
        public float Top { get; set; }
        public float Left { get; set; }
        public float Width { get; set; }
        public float Height { get; set; }
        public float WidthRelative { get; set; }
        public float HeightRelative { get; set; }
        public float Rotation { get; set; }
        public Microsoft.Office.Core.MsoTriState Visible { get; set; }
        #endregion


    }
}
