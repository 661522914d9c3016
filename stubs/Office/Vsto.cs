// Stand-in for the VSTO runtime: the add-in base and its host services, the application
// factories, and the ribbon (tab, group, button and their events). A host (OfficeHost) creates
// the add-in, starts it, builds its ribbon, shows the buttons and raises Load and Click.
using System;
using System.Collections.Generic;

namespace Microsoft.VisualStudio.Tools.Applications.Runtime
{
    // The add-ins name this namespace in a using directive and use none of its types; a namespace
    // exists only while a type is declared in it.
    static class NamespaceOfTheRuntime { }
}

namespace Microsoft.Office.Tools
{
    using Microsoft.Office.Tools.Ribbon;

    public abstract class AddInBase
    {
        readonly IServiceProvider host;

        protected AddInBase(IServiceProvider host) { this.host = host; }

        public event EventHandler Startup;

        /// <summary>The host's object for a type, such as its Application.</summary>
        protected T GetHostItem<T>(Type type, string cookie) => (T)host.GetService(type);

        protected virtual void Initialize() { }
        protected virtual IRibbonExtension[] CreateRibbonObjects() => new IRibbonExtension[0];

        /// <summary>As VSTO starts an add-in: Initialize, the ribbons, then Startup.</summary>
        public IRibbonExtension[] Start()
        {
            Initialize();
            var ribbons = CreateRibbonObjects();
            Startup?.Invoke(this, EventArgs.Empty);
            return ribbons;
        }
    }
}

namespace Microsoft.Office.Tools.Word
{
    public class ApplicationFactory
    {
        public Microsoft.Office.Tools.Ribbon.RibbonFactory GetRibbonFactory() => new Microsoft.Office.Tools.Ribbon.RibbonFactory();
    }
}

namespace Microsoft.Office.Tools.Excel
{
    public class ApplicationFactory
    {
        public Microsoft.Office.Tools.Ribbon.RibbonFactory GetRibbonFactory() => new Microsoft.Office.Tools.Ribbon.RibbonFactory();
    }
}

namespace Microsoft.Office.Tools.Ribbon
{
    public interface IRibbonExtension { }

    public enum RibbonControlIdType { Custom = 0, Office = 1 }

    public class RibbonControlEventArgs : EventArgs { }
    public class RibbonUIEventArgs : EventArgs { }
    public delegate void RibbonControlEventHandler(object sender, RibbonControlEventArgs e);
    public delegate void RibbonUIEventHandler(object sender, RibbonUIEventArgs e);

    public class RibbonFactory
    {
        public RibbonTab CreateRibbonTab() => new RibbonTab();
        public RibbonGroup CreateRibbonGroup() => new RibbonGroup();
        public RibbonButton CreateRibbonButton() => new RibbonButton();
    }

    public abstract class RibbonComponent
    {
        public string Name { get; set; }
        public string Label { get; set; }
        public void SuspendLayout() { }
        public void ResumeLayout(bool performLayout) { }
        public void PerformLayout() { }
    }

    public class RibbonControlId
    {
        public RibbonControlIdType ControlIdType { get; set; }
    }

    public class RibbonTab : RibbonComponent
    {
        public RibbonControlId ControlId { get; } = new RibbonControlId();
        public List<RibbonGroup> Groups { get; } = new List<RibbonGroup>();
    }

    public class RibbonGroup : RibbonComponent
    {
        public List<RibbonButton> Items { get; } = new List<RibbonButton>();
    }

    public class RibbonButton : RibbonComponent
    {
        public Microsoft.Office.Core.RibbonControlSize ControlSize { get; set; }
        public bool ShowImage { get; set; }
        public System.Drawing.Image Image { get; set; }
        public bool Enabled { get; set; } = true;
        public event RibbonControlEventHandler Click;
        /// <summary>The host's click.</summary>
        public void PerformClick() => Microsoft.Office.StandIn.AddInCall.Run(() => Click?.Invoke(this, new RibbonControlEventArgs()));
    }

    public abstract class RibbonBase : RibbonComponent, IRibbonExtension, IDisposable
    {
        protected RibbonBase(RibbonFactory factory) { Factory = factory; }
        public RibbonFactory Factory { get; }
        public string RibbonType { get; set; }
        public List<RibbonTab> Tabs { get; } = new List<RibbonTab>();
        public event RibbonUIEventHandler Load;
        /// <summary>The host raises Load once the ribbon is shown.</summary>
        public void PerformLoad() => Microsoft.Office.StandIn.AddInCall.Run(() => Load?.Invoke(this, new RibbonUIEventArgs()));
        protected virtual void Dispose(bool disposing) { }
        public void Dispose() => Dispose(true);
    }

    public class RibbonCollectionBase
    {
        readonly RibbonFactory factory;
        readonly Dictionary<Type, object> ribbons = new Dictionary<Type, object>();
        public RibbonCollectionBase(RibbonFactory factory) { this.factory = factory; }

        /// <summary>The collection's one ribbon of a type, made on first use.</summary>
        public T GetRibbon<T>() where T : RibbonBase, new()
        {
            if (!ribbons.TryGetValue(typeof(T), out var r)) ribbons[typeof(T)] = r = new T();
            return (T)r;
        }
    }
}
