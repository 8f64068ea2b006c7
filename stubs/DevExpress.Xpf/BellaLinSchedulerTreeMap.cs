// Stand-in for DevExpress.Xpf.Scheduler, DevExpress.XtraScheduler and DevExpress.Xpf.TreeMap (DevExpress WPF
// 16.2), as BellaLin's scheduler and tree-map panels use them: a scheduler holding its views and an
// appointment storage, and a tree map over a flat data adapter. Plain WPF elements; nothing is drawn.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Markup;
using System.Windows.Media;
using DevExpress.XtraScheduler;

[assembly: XmlnsDefinition("http://schemas.devexpress.com/winfx/2008/xaml/scheduler", "DevExpress.Xpf.Scheduler")]
[assembly: XmlnsDefinition("http://schemas.devexpress.com/winfx/2008/xaml/treemap", "DevExpress.Xpf.TreeMap")]

namespace DevExpress.XtraScheduler {
    public enum SchedulerViewType { Day, Week, Month, WorkWeek, Timeline, FullWeek, Gantt, Agenda }
    public enum AppointmentType { Normal, Pattern, Occurrence, ChangedOccurrence, DeletedOccurrence }
    public enum UsedAppointmentType { None, Recurring, NonRecurring, All, Custom }
    public enum AllowDisplayAppointmentForm { Auto, Always, Never }

    /// <summary>A stretch of time, from Start to End.</summary>
    public class TimeInterval {
        public TimeInterval(DateTime start, DateTime end) { Start = start; End = end; }
        public DateTime Start { get; }
        public DateTime End { get; }
        public bool Contains(TimeInterval interval) { return interval.Start >= Start && interval.End <= End; }
    }

    public class SchedulerCustomFieldMapping {
        public SchedulerCustomFieldMapping(string name, string member) { Name = name; Member = member; }
        public string Name { get; }
        public string Member { get; }
    }

    public class Appointment {
        public AppointmentType Type { get; internal set; }
        public DateTime Start { get; set; }
        public DateTime End { get; set; }
        public string Subject { get; set; }
        public bool AllDay { get; set; }
        public string Description { get; set; }
        public object LabelKey { get; set; }
        public Dictionary<string, object> CustomFields { get; } = new Dictionary<string, object>();
    }
}

namespace DevExpress.Xpf.Scheduler {
    public abstract class SchedulerViewBase : FrameworkElement { }
    public class DayView : SchedulerViewBase {
        public TimeSpan WorkDayStart { get; set; }
        public TimeSpan WorkDayEnd { get; set; }
    }
    public class WorkWeekView : DayView {
        public bool BarVisible { get; set; }
    }
    public class WeekView : SchedulerViewBase {
        public bool BarVisible { get; set; }
    }
    public class TimelineView : SchedulerViewBase { }
    public class MonthView : SchedulerViewBase {
        public TimeSpan CellTimeInterval { get; set; }
    }

    public class AppointmentLabel {
        public Color? Color { get; set; }
        public string DisplayName { get; set; }
    }

    public class AppointmentLabelCollection : Collection<AppointmentLabel> {
        public void Add(Color? color, string displayName) { Add(new AppointmentLabel { Color = color, DisplayName = displayName }); }
    }

    public class AppointmentStorage : FrameworkElement {
        public List<Appointment> Items { get; } = new List<Appointment>();
        public List<SchedulerCustomFieldMapping> CustomFieldMappings { get; } = new List<SchedulerCustomFieldMapping>();
        /// <summary>
        /// Starts empty here, while the DevExpress storage comes with a set of predefined labels,
        /// so label keys used with the library may find no label in this list.
        /// </summary>
        public AppointmentLabelCollection Labels { get; } = new AppointmentLabelCollection();
        public int Count => Items.Count;
        public Appointment CreateAppointment(AppointmentType type) { return new Appointment { Type = type }; }
        public void Add(Appointment appointment) { Items.Add(appointment); }
        public void Clear() { Items.Clear(); }
    }

    public class OptionsCustomization {
        public UsedAppointmentType AllowAppointmentCopy { get; set; }
        public UsedAppointmentType AllowAppointmentCreate { get; set; }
        public UsedAppointmentType AllowAppointmentDelete { get; set; }
        public UsedAppointmentType AllowAppointmentDrag { get; set; }
        public UsedAppointmentType AllowAppointmentDragBetweenResources { get; set; }
        public UsedAppointmentType AllowAppointmentEdit { get; set; }
        public AllowDisplayAppointmentForm AllowDisplayAppointmentForm { get; set; }
        public UsedAppointmentType AllowInplaceEditor { get; set; }
    }

    public enum SchedulerGroupType { None, Date, Resource }

    /// <summary>Holds its views and storage; the selected appointments, or else the selected interval, are what the user chose.</summary>
    [ContentProperty("Items")]
    public class SchedulerControl : Control {
        private SchedulerViewType activeViewType;
        public ObservableCollection<object> Items { get; } = new ObservableCollection<object>();
        public SchedulerGroupType GroupType { get; set; }
        public OptionsCustomization OptionsCustomization { get; } = new OptionsCustomization();
        public DateTime Start { get; set; }
        public TimeInterval SelectedInterval { get; set; }
        public List<Appointment> SelectedAppointments { get; } = new List<Appointment>();
        public event EventHandler ActiveViewChanged;
        /// <summary>
        /// Declared but raised by nothing in this stub, and SelectedAppointments and
        /// SelectedInterval are plain properties; DevExpress raises it whenever the user's
        /// selection changes.
        /// </summary>
        public event EventHandler SelectionChanged;
        public SchedulerViewType ActiveViewType {
            get => activeViewType;
            set { activeViewType = value; ActiveViewChanged?.Invoke(this, EventArgs.Empty); }
        }
    }
}

namespace DevExpress.Xpf.Scheduler.Drawing { }

namespace DevExpress.Xpf.TreeMap {
    public class TreeMapGroupDefinition {
        public string GroupDataMember { get; set; }
    }

    public class TreeMapFlatDataAdapter : DependencyObject {
        public object DataSource { get; set; }
        public string LabelDataMember { get; set; }
        public string ValueDataMember { get; set; }
        public ObservableCollection<TreeMapGroupDefinition> Groups { get; } = new ObservableCollection<TreeMapGroupDefinition>();
    }

    public class TreeMapControl : Control {
        public TreeMapFlatDataAdapter DataAdapter { get; set; }
        /// <summary>
        /// Holds only what callers put in, and no tree-map items are built from DataAdapter;
        /// DevExpress fills this as the user selects items.
        /// </summary>
        public IList SelectedItems { get; set; } = new List<object>();
        public string ToolTipPattern { get; set; }
        public string ToolTipGroupPattern { get; set; }
    }
}
