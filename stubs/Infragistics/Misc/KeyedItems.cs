// Stand-in helper for the Infragistics keyed collections (tools, toolbars, tabs, tree nodes):
// items by index or by key, keys compared case-insensitively; a key not held gives null.
using System;
using System.Collections.ObjectModel;

namespace Infragistics.Win.Misc
{
    public class KeyedItems<T> : Collection<T> where T : class
    {
        private readonly Func<T, string> keyOf;
        private readonly Action<T> added;
        private readonly Action removed;

        public KeyedItems(Func<T, string> keyOf, Action<T> added, Action removed = null)
        {
            this.keyOf = keyOf;
            this.added = added;
            this.removed = removed;
        }

        public T this[string key]
        {
            get
            {
                foreach (T item in this)
                {
                    if (string.Equals(keyOf(item), key, StringComparison.OrdinalIgnoreCase))
                    {
                        return item;
                    }
                }
                return null;
            }
        }

        public void AddRange(T[] items)
        {
            foreach (T item in items)
            {
                Add(item);
            }
        }

        protected override void InsertItem(int index, T item)
        {
            base.InsertItem(index, item);
            added?.Invoke(item);
        }

        protected override void RemoveItem(int index)
        {
            base.RemoveItem(index);
            removed?.Invoke();
        }

        protected override void ClearItems()
        {
            base.ClearItems();
            removed?.Invoke();
        }
    }
}
