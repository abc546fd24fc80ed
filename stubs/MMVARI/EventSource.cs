// Part of the stand-ins for the MMVARI ActiveX controls (modem, view, level meter): what they
// share in place of COM. IEventSource stands in for a control's connection points, where the
// host's ConnectionPointCookie advises the wrapper's event sink; IndexedValues keeps what is set
// on an indexed property, per index.
namespace MMVARIStandIn
{
    using System;
    using System.Collections.Generic;
    using System.Linq;
    using System.Runtime.CompilerServices;

    public interface IEventSource : IDisposable
    {
        IList<object> Sinks { get; }
    }

    public static class EventSource
    {
        /// <summary>
        /// Calls every advised sink that implements the event interface T.
        /// </summary>
        public static void Fire<T>(this IEventSource source, Action<T> call)
        {
            foreach (T sink in source.Sinks.OfType<T>().ToArray())
            {
                call(sink);
            }
        }
    }

    /// <summary>
    /// Values of the indexed properties, kept per property and index. The property is told by the
    /// name of the get_ or set_ accessor that calls.
    /// </summary>
    internal sealed class IndexedValues
    {
        private readonly Dictionary<string, object> values = new Dictionary<string, object>();

        public T Get<T>(short nIndex, T otherwise = default(T), [CallerMemberName] string accessor = null)
        {
            object value;
            return values.TryGetValue(Key(accessor, nIndex), out value) ? (T)value : otherwise;
        }

        public void Set(short nIndex, object value, [CallerMemberName] string accessor = null)
        {
            values[Key(accessor, nIndex)] = value;
        }

        private static string Key(string accessor, short nIndex)
        {
            return accessor.Substring("get_".Length) + "#" + nIndex;
        }
    }
}
