namespace DiskCleaner {
    /// <summary>
    /// Values are implicit and sequential from 0, so inserting or reordering members shifts every
    /// later number stored in settings.
    /// </summary>
    enum Setting : int {
        //duplicate file
        DuplicateFileType = 0,
        DuplicateSameName,
        DuplicateSameSize,
        DuplicateSameDate,
        DuplicateScanAllfile,
        DuplicateSkipFile,
        DuplicateSkippedFile,

        //junk file
        JunkFileType,
        JunkSkipFile,
        JunkSkippedFile,
        /// <summary>
        /// Members are numbered consecutively, so JunkZeroFile is 10 and SkipSystem is 14.
        /// </summary>
        JunkZeroFile,

        //recycle bin
        RecycleBin,

        //Skipped Folder
        SkippedFolder,
        SkipReadonly,
        SkipSystem
    }
}
