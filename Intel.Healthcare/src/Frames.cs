namespace Intel.Healthcare
{

    /// <summary>
    /// A typed collection containing 0 or more Frame objects.
    /// </summary>
    public class Frames : Intel.Healthcare.GenericCollection<Frame>
    {

        /// <summary>
        /// Adds the passed Frame to the collection.
        /// </summary>
        /// <param name="value">The Frame instance to append.</param>
        internal int Add(Frame value)
        {
            // The return value of InnerList.Add is handed back to the caller unchanged.
            return this.InnerList.Add(value);
        }

        /// <summary>
        /// Insert inserts the passed value in the collection at the given position.
        /// </summary>
        /// <param name="index">The index to insert the value.</param>
        /// <param name="value">A Frame instance to insert.</param>
        internal void Insert(int index, Frame value)
        {
            // Being internal, this and Add are the only ways shown to change the list, so code
            // outside the assembly can read the frames but not reorder or extend them.
            this.InnerList.Insert(index, value);
        }
    } // class Frames
}
