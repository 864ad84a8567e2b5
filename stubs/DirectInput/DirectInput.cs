// Stands in for Microsoft.DirectX.DirectInput (legacy Managed DirectX, Windows only): the members the
// joystick program (004) touches, over joysticks a caller attaches. Without one no joystick is attached.
//   In-process (tests): Guid g = Manager.Attach("Stick"); Manager.SetState(g, new JoystickState { X = 0, ... });
//   Out of process: DIRECTINPUT_JOYSTICK=<file> attaches one joystick whose state is the file's
//   "X Y Z Rz" (read on each poll; missing or unreadable = centred).
// A detached joystick throws when read, as an unplugged one does. IsAcquired tells whether any Device
// still holds a joystick (Acquire without Unacquire).
// Every axis ranges 0..65535 (centre 32767).
using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Threading;

namespace Microsoft.DirectX.DirectInput
{
    public enum DeviceType { Joystick = 4 }
    public enum EnumDevicesFlags { AttachedOnly = 1 }
    public enum DeviceObjectTypeFlags { Axis = 3, Button = 12 }
    public enum ParameterHow { ById = 1 }

    public struct JoystickState
    {
        public const int Centre = 32767;
        public int X { get; set; }
        public int Y { get; set; }
        public int Z { get; set; }
        public int Rz { get; set; }
        public static JoystickState Centred { get { return new JoystickState { X = Centre, Y = Centre, Z = Centre, Rz = Centre }; } }
    }

    public struct DeviceInstance
    {
        public Guid InstanceGuid { get; set; }
        public string InstanceName { get; set; }
        public Guid ProductGuid { get; set; }
        public string ProductName { get; set; }
    }

    public class DeviceList : IEnumerable
    {
        readonly List<DeviceInstance> m_items;
        internal DeviceList(List<DeviceInstance> items) { m_items = items; }
        public int Count { get { return m_items.Count; } }
        public IEnumerator GetEnumerator() { return m_items.GetEnumerator(); }
    }

    public class DeviceObjectCollection
    {
        internal DeviceObjectCollection(int count) { Count = count; }
        public int Count { get; private set; }
    }

    public struct InputRange
    {
        public InputRange(int min, int max) : this() { Min = min; Max = max; }
        public int Min { get; private set; }
        public int Max { get; private set; }
    }

    public class DeviceProperties
    {
        /// <summary>
        /// The axis and the way it is named are ignored in this stub, and every axis gives 0 to
        /// 65535, unlike DirectInput, which reports the range set for that axis.
        /// </summary>
        public InputRange GetRange(ParameterHow how, int obj) { return new InputRange(0, 65535); }
    }

    public static class Manager
    {
        internal static readonly Guid FileJoystick = new Guid("6a6f7973-7469-636b-2066-696c65000001");
        static readonly Dictionary<Guid, JoystickState> s_states = new Dictionary<Guid, JoystickState>();
        static readonly List<DeviceInstance> s_attached = new List<DeviceInstance>();
        static readonly Dictionary<Guid, int> s_acquired = new Dictionary<Guid, int>();

        /// <summary>Attaches a joystick, centred; returns its instance GUID.</summary>
        public static Guid Attach(string name)
        {
            Guid g = Guid.NewGuid();
            lock (s_states)
            {
                s_attached.Add(new DeviceInstance { InstanceGuid = g, InstanceName = name, ProductGuid = g, ProductName = name });
                s_states[g] = JoystickState.Centred;
            }
            return g;
        }

        public static void Detach(Guid instance)
        {
            lock (s_states) { s_attached.RemoveAll(d => d.InstanceGuid == instance); s_states.Remove(instance); }
        }

        public static void SetState(Guid instance, JoystickState state)
        {
            lock (s_states) s_states[instance] = state;
        }

        public static DeviceList GetDevices(DeviceType type, EnumDevicesFlags flags)
        {
            List<DeviceInstance> list;
            lock (s_states) list = new List<DeviceInstance>(s_attached);
            if (!string.IsNullOrEmpty(Environment.GetEnvironmentVariable("DIRECTINPUT_JOYSTICK")))
                list.Add(new DeviceInstance { InstanceGuid = FileJoystick, InstanceName = "File joystick", ProductGuid = FileJoystick, ProductName = "File joystick" });
            return new DeviceList(list);
        }

        public static bool IsAcquired(Guid instance)
        {
            int n;
            lock (s_states) return s_acquired.TryGetValue(instance, out n) && n > 0;
        }

        internal static void Acquire(Guid instance, int delta)
        {
            int n;
            lock (s_states) { s_acquired.TryGetValue(instance, out n); s_acquired[instance] = n + delta; }
        }

        internal static JoystickState StateOf(Guid instance)
        {
            if (instance == FileJoystick) return ReadFile(Environment.GetEnvironmentVariable("DIRECTINPUT_JOYSTICK"));
            JoystickState s;
            lock (s_states)
                if (s_states.TryGetValue(instance, out s)) return s;
            throw new InvalidOperationException("The joystick is not attached.");
        }

        static JoystickState ReadFile(string path)
        {
            try
            {
                string[] v = File.ReadAllText(path).Split((char[])null, StringSplitOptions.RemoveEmptyEntries);
                return new JoystickState { X = int.Parse(v[0]), Y = int.Parse(v[1]), Z = int.Parse(v[2]), Rz = int.Parse(v[3]) };
            }
            catch (Exception) { return JoystickState.Centred; }
        }
    }

    public class Device : IDisposable
    {
        readonly Guid m_instance;
        readonly DeviceProperties m_properties = new DeviceProperties();
        bool m_acquired;

        public Device(Guid instance) { m_instance = instance; }

        public DeviceProperties Properties { get { return m_properties; } }

        /// <summary>Four axes (X, Y, Z, Rz), no buttons.</summary>
        public DeviceObjectCollection GetObjects(DeviceObjectTypeFlags flags)
        {
            return new DeviceObjectCollection(flags == DeviceObjectTypeFlags.Axis ? 4 : 0);
        }

        /// <summary>
        /// The handle is ignored here and never signalled, unlike DirectInput, which sets it when
        /// the device's input changes.
        /// </summary>
        public void SetEventNotification(WaitHandle deviceEvent) { }
        public void Acquire() { if (!m_acquired) Manager.Acquire(m_instance, 1); m_acquired = true; }
        public void Unacquire() { if (m_acquired) Manager.Acquire(m_instance, -1); m_acquired = false; }
        /// <summary>
        /// Does nothing in this stub, unlike DirectInput, which opens the device's control panel.
        /// </summary>
        public void RunControlPanel() { }
        public void Dispose() { Unacquire(); }

        /// <summary>
        /// The state is read here whether or not the device is acquired, unlike DirectInput, which
        /// throws when a device that is not acquired is read.
        /// </summary>
        public JoystickState CurrentJoystickState { get { return Manager.StateOf(m_instance); } }
    }
}
