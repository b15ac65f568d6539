using System.Collections;

namespace Intel.Healthcare
{
    /// <summary>
    /// Base of the typed collections (Frames, Barcodes, RfidTags): a read-only view for callers,
    /// filled by the assembly through InnerList.
    /// </summary>
    public class GenericCollection<T> : CollectionBase
    {
        public T this[int index]
        {
            get { return (T)this.InnerList[index]; }
        }
    }
}
