' The tests (tests/stickerManager.Tests) drive the forms' Friend controls and My.Settings.
<Assembly: System.Runtime.CompilerServices.InternalsVisibleTo("stickerManager.Tests")>
