/*
 * Stand-in for comctl32.dll, which is not to be had off Windows. It holds the drag-image
 * functions that MenuEditorForm.DragHelper declares. Drawing the drag image is rendering, so
 * each function only reports success; the tree's drag and drop itself works without it.
 * The build compiles this to libcomctl32.so beside MenuEditor.exe, where Mono finds it in
 * place of comctl32.dll.
 */
#include <stdint.h>

int InitCommonControls(void) { return 1; }
int ImageList_BeginDrag(void *himlTrack, int32_t iTrack, int32_t dxHotspot, int32_t dyHotspot) { return 1; }
int ImageList_DragMove(int32_t x, int32_t y) { return 1; }
void ImageList_EndDrag(void) { }
int ImageList_DragEnter(void *hwndLock, int32_t x, int32_t y) { return 1; }
int ImageList_DragLeave(void *hwndLock) { return 1; }
int ImageList_DragShowNolock(int fShow) { return 1; }
