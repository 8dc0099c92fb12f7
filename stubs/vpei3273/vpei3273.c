/* Stand-in for the native print engine vpei3273.dll (a renderer, not to be had here): the calls that
 * VpeControl makes, exported under the ordinals it binds to ("#55" ...), keeping plain state for each
 * document: settings read back as set, objects in creation order, focus, modified and interaction
 * flags. It draws nothing. It also serves the Win32 calls of the control that Mono maps to this
 * library (RegisterWindowMessage, WideCharToMultiByte, TranslateCharsetInfo). */
#include <errno.h>
#include <iconv.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

/* Exports a function under an ordinal's name as well as its own. */
#define ORDINAL(number, function) __asm__(".globl \"#" #number "\"\n.set \"#" #number "\", " #function);

enum kind { CHECKBOX, RADIO_GROUP, RADIO_BUTTON, FORM_FIELD };

typedef struct object {
    struct document *doc;
    enum kind kind;
    double x, y, x2, y2;
    int value;
    struct object *group;
    char *text;
    struct object *next;
} object;

typedef struct template {
    char *file_name;
    struct template *next;
} template;

typedef struct document {
    intptr_t parent;
    char *title;
    object *first, *focus, *clicked;
    template *templates, *margins_template, *settings_template;
    int margins_page, settings_page;
    int charset, modified, interaction, checkmark_color, form_field_flags, date_time_is_utc;
    int alt_divider_n_position, alt_divider_pen_color, bottom_line_pen_color, divider_style, alt_divider_style;
    double alt_divider_pen_size, bottom_line_pen_size;
    int preview_width, preview_height, refreshes;
    intptr_t preview_parent;
    char preview_window; /* its address is the handle of the document's preview window */
} document;

static char *copy(const char *text) { return text ? strdup(text) : NULL; }

/* ---- General ---- */

int VpeGetVersion(void) { return (3 << 8) | 40; }
ORDINAL(51, VpeGetVersion)

int VpeGetEdition(void) { return 0; }
ORDINAL(54, VpeGetEdition)

document *VpeOpenDoc(intptr_t parent, const char *title, int flags)
{
    document *doc = calloc(1, sizeof(document));
    (void)flags;
    doc->parent = parent;
    doc->title = copy(title);
    return doc;
}
ORDINAL(55, VpeOpenDoc)

int VpeCloseDoc(document *doc)
{
    while (doc->first) {
        object *next = doc->first->next;
        free(doc->first->text);
        free(doc->first);
        doc->first = next;
    }
    while (doc->templates) {
        template *next = doc->templates->next;
        free(doc->templates->file_name);
        free(doc->templates);
        doc->templates = next;
    }
    free(doc->title);
    free(doc);
    return 1;
}
ORDINAL(57, VpeCloseDoc)

/* ---- Settings, read back as set ---- */

#define PROPERTY(type, field, getter, get_ordinal, setter, set_ordinal) \
    type getter(document *doc) { return doc->field; } \
    ORDINAL(get_ordinal, getter) \
    void setter(document *doc, type value) { doc->field = value; } \
    ORDINAL(set_ordinal, setter)

PROPERTY(int, charset, VpeGetCharset, 171, VpeSetCharset, 110)
PROPERTY(int, date_time_is_utc, VpeGetDateTimeIsUTC, 2005, VpeSetDateTimeIsUTC, 2004)
PROPERTY(int, alt_divider_n_position, VpeGetAltDividerNPosition, 2018, VpeSetAltDividerNPosition, 2017)
PROPERTY(double, alt_divider_pen_size, VpeGetAltDividerPenSize, 2020, VpeSetAltDividerPenSize, 2019)
PROPERTY(int, alt_divider_pen_color, VpeGetAltDividerPenColor, 2022, VpeSetAltDividerPenColor, 2021)
PROPERTY(double, bottom_line_pen_size, VpeGetBottomLinePenSize, 2024, VpeSetBottomLinePenSize, 2023)
PROPERTY(int, bottom_line_pen_color, VpeGetBottomLinePenColor, 2026, VpeSetBottomLinePenColor, 2025)
PROPERTY(int, divider_style, VpeGetDividerStyle, 2028, VpeSetDividerStyle, 2027)
PROPERTY(int, alt_divider_style, VpeGetAltDividerStyle, 2030, VpeSetAltDividerStyle, 2029)
PROPERTY(int, form_field_flags, VpeGetFormFieldFlags, 2032, VpeSetFormFieldFlags, 2031)
PROPERTY(int, checkmark_color, VpeGetCheckmarkColor, 3001, VpeSetCheckmarkColor, 3000)
PROPERTY(int, modified, VpeGetControlsModified, 3008, VpeSetControlsModified, 3007)

int VpeEnableInteraction(document *doc, int yes_no)
{
    int was = doc->interaction;
    doc->interaction = yes_no;
    return was;
}
ORDINAL(3009, VpeEnableInteraction)

int VpeIsInteractionEnabled(document *doc) { return doc->interaction; }
ORDINAL(3010, VpeIsInteractionEnabled)

/* ---- The preview ---- */

void VpeCenterPreview(document *doc, int width, int height, intptr_t parent_window)
{
    doc->preview_width = width;
    doc->preview_height = height;
    doc->preview_parent = parent_window;
}
ORDINAL(331, VpeCenterPreview)

void VpeRefreshDoc(document *doc) { doc->refreshes++; }
ORDINAL(333, VpeRefreshDoc)

intptr_t VpeGetWindowHandle(document *doc) { return (intptr_t)&doc->preview_window; }
ORDINAL(310, VpeGetWindowHandle)

/* ---- Objects, kept in creation order ---- */

static object *add_object(document *doc, enum kind kind, double x, double y, double x2, double y2)
{
    object *obj = calloc(1, sizeof(object)), **last = &doc->first;
    obj->doc = doc;
    obj->kind = kind;
    obj->x = x, obj->y = y, obj->x2 = x2, obj->y2 = y2;
    while (*last)
        last = &(*last)->next;
    *last = obj;
    return obj;
}

static int is_control(const object *obj) { return obj->kind <= FORM_FIELD; }

static int can_take_focus(const object *obj) { return obj->kind != RADIO_GROUP && is_control(obj); }

static object *find(document *doc, const object *wanted)
{
    object *obj;
    for (obj = doc->first; obj && obj != wanted; obj = obj->next)
        ;
    return obj;
}

object *VpeCheckbox(document *doc, double x, double y, double x2, double y2)
{
    return add_object(doc, CHECKBOX, x, y, x2, y2);
}
ORDINAL(3002, VpeCheckbox)

object *VpeRadioButtonGroup(document *doc, int default_value)
{
    object *group = add_object(doc, RADIO_GROUP, 0, 0, 0, 0);
    group->value = default_value;
    return group;
}
ORDINAL(3003, VpeRadioButtonGroup)

object *VpeRadioButton(document *doc, object *group, double x, double y, double x2, double y2, int value)
{
    object *button;
    if (!find(doc, group) || group->kind != RADIO_GROUP)
        return NULL;
    button = add_object(doc, RADIO_BUTTON, x, y, x2, y2);
    button->group = group;
    button->value = value;
    return button;
}
ORDINAL(3004, VpeRadioButton)

object *VpeFormFieldControl(document *doc, double x, double y, double x2, double y2, const char *text)
{
    object *field = add_object(doc, FORM_FIELD, x, y, x2, y2);
    field->text = copy(text);
    return field;
}
ORDINAL(3005, VpeFormFieldControl)

int VpeGetDocContainsControls(document *doc)
{
    object *obj;
    for (obj = doc->first; obj; obj = obj->next)
        if (is_control(obj))
            return 1;
    return 0;
}
ORDINAL(3006, VpeGetDocContainsControls)

int VpeSetFocusToFirstControl(document *doc)
{
    object *obj;
    for (obj = doc->first; obj; obj = obj->next)
        if (can_take_focus(obj)) {
            doc->focus = obj;
            return 1;
        }
    return 0;
}
ORDINAL(3011, VpeSetFocusToFirstControl)

int VpeSetFocusControl(document *doc, object *control)
{
    if (!find(doc, control) || !can_take_focus(control))
        return 0;
    doc->focus = control;
    return 1;
}
ORDINAL(3013, VpeSetFocusControl)

object *VpeGetFocusControl(document *doc) { return doc->focus; }
ORDINAL(3014, VpeGetFocusControl)

/* Controls are found by the name a template gives them; templates hold no controls in this stand-in. */
int VpeSetFocusControlByName(document *doc, template *tpl, const char *name)
{
    (void)doc, (void)tpl, (void)name;
    return 0;
}
ORDINAL(3012, VpeSetFocusControlByName)

object *VpeGetFirstObject(document *doc) { return doc->first; }
ORDINAL(2035, VpeGetFirstObject)

/* The object last clicked in the preview; this stand-in shows no preview to click. */
object *VpeGetClickedObject(document *doc) { return doc->clicked; }
ORDINAL(2036, VpeGetClickedObject)

void VpeDeleteObject(document *doc, object *obj)
{
    object **link = &doc->first, *other;
    while (*link && *link != obj)
        link = &(*link)->next;
    if (!*link)
        return;
    *link = obj->next;
    for (other = doc->first; other; other = other->next)
        if (other->group == obj)
            other->group = NULL;
    if (doc->focus == obj)
        doc->focus = NULL;
    if (doc->clicked == obj)
        doc->clicked = NULL;
    free(obj->text);
    free(obj);
}
ORDINAL(2034, VpeDeleteObject)

/* ---- Templates ---- */

template *VpeLoadTemplate(document *doc, const char *file_name)
{
    template *tpl;
    FILE *file = fopen(file_name, "rb");
    if (!file)
        return NULL;
    fclose(file);
    tpl = calloc(1, sizeof(template));
    tpl->file_name = copy(file_name);
    tpl->next = doc->templates;
    doc->templates = tpl;
    return tpl;
}
ORDINAL(2000, VpeLoadTemplate)

void VpeUseTemplateSettings(document *doc, template *tpl, int page)
{
    doc->settings_template = tpl;
    doc->settings_page = page;
}
ORDINAL(2002, VpeUseTemplateSettings)

void VpeUseTemplateMargins(document *doc, template *tpl, int page)
{
    doc->margins_template = tpl;
    doc->margins_page = page;
}
ORDINAL(2003, VpeUseTemplateMargins)

/* ---- Win32 calls of the control ---- */

/* Registered messages are numbered from 0xC000, the same name always giving the same number. */
unsigned int RegisterWindowMessage(const char *name)
{
    static char **names;
    static unsigned int count;
    unsigned int i;
    for (i = 0; i < count; i++)
        if (strcmp(names[i], name) == 0)
            return 0xC000 + i;
    names = realloc(names, (count + 1) * sizeof(char *));
    names[count] = strdup(name);
    return 0xC000 + count++;
}

/* Converts UTF-16 text to the code page, characters it lacks becoming look-alikes or '?'. A length
 * of -1 converts up to and including the terminating null. Returns the bytes written, or with an
 * output size of 0 the bytes needed; 0 on failure. */
int WideCharToMultiByte(unsigned int code_page, unsigned int flags, const uint16_t *wide, int wide_length,
                        char *out, int out_size, const char *default_char, int *used_default_char)
{
    char to[32], scratch[4096];
    size_t in_left, out_left;
    char *in = (char *)wide, *next = out_size ? out : scratch;
    iconv_t cd;
    (void)flags, (void)default_char, (void)used_default_char;
    if (wide_length < 0)
        for (wide_length = 1; wide[wide_length - 1]; wide_length++)
            ;
    snprintf(to, sizeof to, code_page == 65001 ? "UTF-8" : "CP%u//TRANSLIT", code_page);
    cd = iconv_open(to, "UTF-16LE");
    if (cd == (iconv_t)-1)
        return 0;
    in_left = (size_t)wide_length * 2;
    out_left = out_size ? (size_t)out_size : sizeof scratch;
    while (in_left && iconv(cd, &in, &in_left, &next, &out_left) == (size_t)-1) {
        if (errno != EILSEQ || !out_left)
            break;
        *next++ = '?', out_left--; /* a character that cannot be converted at all */
        in += 2, in_left -= 2;
    }
    iconv_close(cd);
    return in_left ? 0 : (int)(next - (out_size ? out : scratch));
}

typedef struct { unsigned int charset, code_page, font_signature[6]; } CHARSETINFO;

/* With flag 1 (TCI_SRCCHARSET) finds the ANSI code page of a GDI character set. */
int TranslateCharsetInfo(unsigned int source, CHARSETINFO *info, unsigned int flags)
{
    static const unsigned int table[][2] = {
        {0, 1252}, {128, 932}, {129, 949}, {130, 1361}, {134, 936}, {136, 950}, {161, 1253}, {162, 1254},
        {163, 1258}, {177, 1255}, {178, 1256}, {186, 1257}, {204, 1251}, {222, 874}, {238, 1250},
    };
    size_t i;
    if (flags != 1)
        return 0;
    for (i = 0; i < sizeof table / sizeof table[0]; i++)
        if (table[i][0] == source) {
            info->charset = source;
            info->code_page = table[i][1];
            return 1;
        }
    return 0;
}
