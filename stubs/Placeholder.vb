' Stand-in library for outside code that no registry here serves (see README.md).
