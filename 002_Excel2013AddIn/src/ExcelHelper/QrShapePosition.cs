/*
 * Captures a shape's position, size, rotation, placement and visibility so they can be restored
 * later. The shape constructor copies these values out, and WriteTo copies the same seven values
 * back onto a shape.
 */
using Microsoft.Office.Core;
using Microsoft.Office.Interop.Excel;

namespace ExcelHelper
{
    class QrShapePosition
    {
        public float Top { get; set; }
        public float Left { get; set; }
        public float Width { get; set; }
        public float Height { get; set; }
        public float Rotation { get; set; }
        public XlPlacement Placement { get; set; }
        public MsoTriState Visible { get; set; }

        /// <summary>
        /// Leaves all seven values at their type defaults until they are set.
        /// </summary>
        public QrShapePosition() { }
        public QrShapePosition(Microsoft.Office.Interop.Excel.Shape shape)
        {
            Top = shape.Top;
            Left = shape.Left;
            Width = shape.Width;
            Height = shape.Height;
            Rotation = shape.Rotation;
            Placement = shape.Placement;
            Visible = shape.Visible;
        }

        public void WriteTo(Microsoft.Office.Interop.Excel.Shape shape)
        {
            shape.Top = Top;
            shape.Left = Left;
            shape.Width = Width;
            shape.Height = Height;
            shape.Rotation = Rotation;
            shape.Placement = Placement;
            shape.Visible = Visible;
        }
    }
}
