/*
 * A DataGridView that paints only on the thread that owns the control. A paint request from
 * another thread is logged and skipped. An exception during painting is logged, and Invalidate
 * then asks for a fresh paint.
 */
using System;
using System.Windows.Forms;

namespace SOLRIFEN.Interface.Control
{
    public class SafeDataGridView : DataGridView
    {
        protected override void OnPaint(System.Windows.Forms.PaintEventArgs e)
        {
            try
            {
                if (!InvokeRequired)
                    base.OnPaint(e);
                else
                    Helper.write_log("Invoke required");
            }
            catch (Exception ex)
            {
                Helper.write_log(ex.Message);
                Helper.write_log(ex.StackTrace);
                Invalidate();
            }
        }
    }
}
