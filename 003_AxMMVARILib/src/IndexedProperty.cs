namespace AxMMVARILib
{
    using System;

    /// <summary>
    /// An indexed property of a control, read and written per index through the indexer, which is
    /// the class's default member (Item), so that Visual Basic writes mm.wRxCarrier(i) = v and
    /// x = mm.wSN(i). The getter and setter reach the control's get_ and set_ members; a property
    /// without a setter is read-only.
    /// </summary>
    public class IndexedProperty<T>
    {
        private readonly Func<short, T> get;

        private readonly Action<short, T> set;

        public IndexedProperty(Func<short, T> get, Action<short, T> set)
        {
            this.get = get;
            this.set = set;
        }

        public T this[int nIndex]
        {
            get
            {
                return get(checked((short)nIndex));
            }
            set
            {
                if (set == null)
                {
                    throw new NotSupportedException("The property is read-only");
                }
                set(checked((short)nIndex), value);
            }
        }
    }
}
