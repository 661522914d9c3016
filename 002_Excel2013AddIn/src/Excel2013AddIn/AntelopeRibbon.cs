/*
 * Connects Excel application events and ribbon button clicks to one shared OfficeHelper, which
 * does the actual work. This class only picks the workbook to act on and decides when to call the
 * helper. Workbook names are tracked in two helper lists, pluginOpenList and webdmsOpenList:
 * window activation adds names to them and closing removes them. After most actions the button
 * state is refreshed through handleButton, which gets null when no workbook can be reached. A
 * close timestamp links the close and activate handlers, so an activation right after a close
 * skips the list bookkeeping.
 */
using Microsoft.Office.Tools.Ribbon;
using Microsoft.Office.Interop.Excel;
using System.Linq;
using System;
using System.IO;
using System.Windows.Forms;
using Microsoft.Office.Core;
using SOLRIFEN.Interface;

namespace Excel2013AddIn
{
    public partial class AntelopeRibbon
    {
        /// <summary>
        /// Single helper instance whose lists and flags (Opening, hasUploaded) persist across every
        /// handler in this class, so all events see the same tracking state.
        /// </summary>
        ExcelHelper.OfficeHelper officeHelper = new ExcelHelper.OfficeHelper();
        private void Application_WorkbookOpen(Microsoft.Office.Interop.Excel.Workbook Wb)
        {
            officeHelper.HandleOpen(Wb);
            officeHelper.handleButton(Wb);
        }
        private void handle_button()
        {
            if (Globals.ThisAddIn.Application.Workbooks.Count > 0)
            {
                Workbook work = null;
                // Reading ActiveWorkbook can throw through COM. The exception is swallowed and the
                // buttons are then refreshed with null.
                try { work = Globals.ThisAddIn.Application.ActiveWorkbook; } catch { }
                officeHelper.handleButton(work);
            }
            else
                officeHelper.handleButton(null);
        }
        private void RefreshButtons(object sender, EventArgs args)
        {
            handle_button();
        }
        private void Application_WindowActivate(Microsoft.Office.Interop.Excel.Workbook Wb, Microsoft.Office.Interop.Excel.Window Wn)
        {
            // Connect runs on every activation, before the Opening check, so it still happens
            // while the helper is mid-open. Returning at that point leaves the buttons untouched.
            officeHelper.Connect();
            if (officeHelper.Opening)
                return;
            if (Globals.ThisAddIn.Application.Workbooks.Count > 0)
            {
                Workbook work = null;
                Helper.write_log("Event doc WindowActivate");
                try
                {
                    work = Globals.ThisAddIn.Application.ActiveWorkbook;
                    // Computed from the name before HandleOfficeVersion may swap the workbook. It
                    // is true only when the workbook was in neither list, and it later decides
                    // whether UpdateProperty runs.
                    bool check = !officeHelper.pluginOpenList.Contains(work.FullName) && !officeHelper.webdmsOpenList.Contains(work.FullName);
                    officeHelper.hasUploaded = false;
                    // Skips the list bookkeeping within one second of the last close. Example: a
                    // close at t and an activation at t+0.4 s give 0.4 s < 1 s, so the block is
                    // skipped. closeTime starts at DateTime.MinValue, so before any close the test
                    // always passes.
                    if (DateTime.Now.Subtract(closeTime).CompareTo(TimeSpan.FromSeconds(1)) >= 0)
                    {
                        bool pluginStatus = officeHelper.pluginOpenList.Contains(work.FullName);
                        // HandleOfficeVersion may return a different workbook. Plugin membership
                        // is therefore read beforehand and re-added under the returned workbook's
                        // FullName.
                        work = officeHelper.HandleOfficeVersion(work);
                        if (pluginStatus)
                        {
                            if (!officeHelper.pluginOpenList.Contains(work.FullName))
                                officeHelper.pluginOpenList.Add(work.FullName);
                        }
                        else
                        {
                            // Untracked workbooks under Documents\eSOLRIFEN Working are recorded as
                            // opened from the web repository.
                            if (work.FullName.StartsWith(Path.Combine(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal), "eSOLRIFEN Working")) && !officeHelper.webdmsOpenList.Contains(work.FullName))
                                if (!officeHelper.webdmsOpenList.Contains(work.FullName))
                                    officeHelper.webdmsOpenList.Add(work.FullName);
                        }
                    }
                    if (check)
                        officeHelper.UpdateProperty(work);
                }
                catch { }
                // If a step in the try block failed, work may be null or may be the workbook
                // returned by HandleOfficeVersion; either one is passed on here.
                officeHelper.handleButton(work);
            }
            else
                officeHelper.handleButton(null);
        }

        private void Application_WorkbookBeforeSave(Microsoft.Office.Interop.Excel.Workbook Wb, bool SaveAsUI, ref bool Cancel)
        {
            officeHelper.HandleSave(Wb);
        }
        DateTime closeTime = DateTime.MinValue;
        private void Application_WorkbookBeforeClose(Microsoft.Office.Interop.Excel.Workbook Wb, ref bool Cancel)
        {
            Helper.write_log("Event doc close");
            // A true result cancels the close and keeps the workbook in both lists. Otherwise its
            // name leaves both lists and the helper's own plugin list.
            if (officeHelper.HandleCloseFile(Wb, Globals.ThisAddIn.Application.Workbooks))
                Cancel = true;
            else
            {
                if (officeHelper.pluginOpenList.Contains(Wb.FullName))
                    officeHelper.pluginOpenList.Remove(Wb.FullName);
                officeHelper.RemovePluginList(Wb.FullName);
                if (officeHelper.webdmsOpenList.Contains(Wb.FullName))
                    officeHelper.webdmsOpenList.Remove(Wb.FullName);
            }
            // Stamped even when the close was cancelled, so the next activation within a second
            // also skips the bookkeeping.
            closeTime = DateTime.Now;
        }
        private void btnSetting_Click(object sender, RibbonControlEventArgs e)
        {
            officeHelper.btnSetting_Click();
        }

        private void btnOpen_Click(object sender, RibbonControlEventArgs e)
        {
            // Create from Template and Check Out share one helper method and differ only in the
            // boolean argument.
            officeHelper.btnOpen_Click(true);
            officeHelper.HideCursor();
            handle_button();
        }

        private void btnCheckOut_Click(object sender, RibbonControlEventArgs e)
        {
            officeHelper.btnOpen_Click(false);
            officeHelper.HideCursor();
            handle_button();
        }

        private void btnCheckIn_Click(object sender, RibbonControlEventArgs e)
        {
            // Check In, Doc. No. and Upload act only when Worksheets.Count is above zero, while
            // Save As and Excel Link test Workbooks.Count. With nothing open these handlers do
            // nothing, except Excel Link, which shows a message.
            if (Globals.ThisAddIn.Application.Worksheets.Count > 0)
            {
                officeHelper.btnCheckIn_Click(Globals.ThisAddIn.Application.ActiveWorkbook, Globals.ThisAddIn.Application.Workbooks, false);
                officeHelper.HideCursor();
            }
        }

        private void btnDocNo_Click(object sender, RibbonControlEventArgs e)
        {
            if (Globals.ThisAddIn.Application.Worksheets.Count > 0)
            {
                officeHelper.btnDocNo_Click(Globals.ThisAddIn.Application.ActiveWorkbook);
            }
        }

        private void btnUpload_Click(object sender, RibbonControlEventArgs e)
        {
            if (Globals.ThisAddIn.Application.Worksheets.Count > 0)
            {
                officeHelper.btnUpload_Click(Globals.ThisAddIn.Application.ActiveWorkbook, Globals.ThisAddIn.Application.Workbooks, "Upload to eSOLRIFEN", false);
                officeHelper.HideCursor();
            }
        }

        private void btnSaveAs_Click(object sender, RibbonControlEventArgs e)
        {
            if (Globals.ThisAddIn.Application.Workbooks.Count > 0)
            {
                // Save As reuses the upload helper; the label string is the only argument that
                // differs from the Upload button.
                officeHelper.btnUpload_Click(Globals.ThisAddIn.Application.ActiveWorkbook, Globals.ThisAddIn.Application.Workbooks, "Save As", false);
                officeHelper.HideCursor();
            }
        }

        private void btnLink_Click(object sender, RibbonControlEventArgs e)
        {
            if (Globals.ThisAddIn.Application.Workbooks.Count > 0)
            {
                officeHelper.btnLink_Click(Globals.ThisAddIn.Application.ActiveWorkbook);
                officeHelper.HideCursor();
                Helper.write_log("bnLink finish");
            }
            else
                MessageBox.Show("There is no workbook open", "eSOLRIFEN");
        }
    }
}
