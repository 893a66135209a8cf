/*
 * Stand-in for Windows' user32, built as libuser32.so beside GMTool.exe so that Mono loads it for
 * the program's `Declare ... Lib "user32"`. It holds the one call the program makes, PostMessageA,
 * and hands it to the message queue of Mono's Windows Forms (XplatUI.PostMessage), reached through
 * Mono's embedding API, which the running mono exports.
 */
#include <stdint.h>
#include <mono/metadata/class.h>
#include <mono/metadata/image.h>
#include <mono/metadata/object.h>

#define BM_CLICK 0x00F5
#define WM_LBUTTONDOWN 0x0201
#define WM_LBUTTONUP 0x0202
#define MK_LBUTTON 0x0001

static int post(MonoMethod *method, void *hwnd, int32_t msg, void *wparam, void *lparam)
{
	void *args[] = { &hwnd, &msg, &wparam, &lparam };
	MonoObject *result = mono_runtime_invoke(method, NULL, args, NULL);
	return result != NULL && *(MonoBoolean *)mono_object_unbox(result);
}

/* Queues the message for the window, to be handled later on the window's thread. Mono's Button
 * has no handler for BM_CLICK, so that one is posted as the press and release of the left button
 * that a Windows button performs for it. */
int PostMessageA(void *hwnd, uint32_t msg, void *wparam, void *lparam)
{
	static MonoMethod *method;
	if (method == NULL) {
		MonoImage *image = mono_image_loaded("System.Windows.Forms");
		MonoClass *klass = image ? mono_class_from_name(image, "System.Windows.Forms", "XplatUI") : NULL;
		method = klass ? mono_class_get_method_from_name(klass, "PostMessage", 4) : NULL;
		if (method == NULL)
			return 0;
	}
	if (msg == BM_CLICK)
		return post(method, hwnd, WM_LBUTTONDOWN, (void *)MK_LBUTTON, NULL)
			&& post(method, hwnd, WM_LBUTTONUP, NULL, NULL);
	return post(method, hwnd, (int32_t)msg, wparam, lparam);
}
